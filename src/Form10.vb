' Trash view that lists item files under the working folder's project tree, where each path
' contains .bak, and lets the user delete, restore or purge them. On load, the working folder is
' read from the current user's registry and the status-to-colour table from config\status.txt, and
' ShowDG1 then rebuilds the grid from disk. Each delete, restore or empty-trash action first
' copies the row's ID, task and project cells into the shared TAName, TName and PName fields. It
' then passes them, with a level of 1, 2 or 3, to DeleteProject or RecoverProject, and calls
' ShowDG1 again so the grid matches the folders afterwards.
Imports Microsoft.Win32
Imports System.IO
Imports System.Text
Public Class Form10
    'ゴミ箱
    Dim WDir As String          '作業フォルダ 
    Dim ProjectDir As String     '工程表通し番号フォルダ
    Dim FullFileName As String   'ファイルパス
    Dim PName As String
    Dim TName As String
    Dim AName As String
    Dim TAName As String
    ''' <summary>
    ''' StatusList and StatusColor are parallel: the colour at index j belongs to the status at the
    ''' same index, so Form10_Load always appends to both together.
    ''' </summary>
    Dim StatusList As New ArrayList  'ステータス名保存用
    Dim StatusColor As New ArrayList 'ステータス色保存用
    Dim OwnerList As New ArrayList   'Owner保存用
    Dim StatusSelected As String
    Dim OwnerSelected As String
    Dim RadioGantt As Integer 'どのラジオボタンが選択されているか
    Dim MacAdd As String
    Dim MacAdd2 As String
    Dim DtNow As Date '現在時刻
    Dim DtNowString As String 'time schedule 表示用時刻
    Private Sub Form10_Load(sender As Object, e As EventArgs) Handles Me.Load
        '作業場所と工程表の出力場所
        Dim RegistryKey1 As Microsoft.Win32.RegistryKey = _
         Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not (RegistryKey1 Is Nothing) Then
            'レジストリから値を読み取り、表示する
            WDir = DirectCast(RegistryKey1.GetValue("string"), String)
            '閉じる
            RegistryKey1.Close()
            ' Each status.txt line is a status name, a tab, then the colour name ShowDG1 matches.
            If File.Exists(WDir & "\config\status.txt") Then
                ' A line without a tab leaves lins(1) out of range and stops loading with an
                ' exception.
                Dim Sr As New StreamReader(WDir & "\config\status.txt", Encoding.Default)
                Do While Sr.Peek <> -1
                    Dim lins() As String = Split(Sr.ReadLine(), vbTab)
                    StatusList.Add(lins(0))
                    StatusColor.Add(lins(1))
                Loop
                Sr.Close()
            End If
            ' Only reached when the registry key exists, so the grid is filled only once WDir is
            ' known.
            ShowDG1()
        End If
    End Sub

    Private Sub ShowDG1()
        ' Called after every change, so the grid is always rebuilt from disk rather than edited in
        ' place.
        ProjectDir = WDir + "\project"
        If Not (System.IO.Directory.Exists(ProjectDir)) Then
            MsgBox("データフォルダが見つかりません")
            Return
        End If

        Dim Files As String = ""
        Dim Files2 As String = ""
        ' The recursive search covers project, task and action subfolders alike; each file's kind
        ' comes from its name, not its depth.
        Dim Files5 As String() = System.IO.Directory.GetFiles(
                            ProjectDir, "*.*",
                            System.IO.SearchOption.AllDirectories)

        DataGridView1.Rows.Clear()
        Dim statusF As String

        'Form9と同じカラム数なので、削除
        If DataGridView1.ColumnCount >= 11 Then
            ' Trims the grid to its first ten columns, the ten values each Rows.Add below
            ' supplies. The bound is fixed at loop start, so with 13 columns the loop runs for I =
            ' 10, 11 and 12 and removes index 10 three times, leaving 10.
            For I = 10 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns.RemoveAt(10)
            Next
        End If

        'ファイルがあればdatagridview1に表示する
        For Each A In Files5
            ' A path containing .bak anywhere, not only as the extension, is listed.
            If A.Contains(".bak") Then
                Dim HeaderList As New ArrayList
                '以下はスキルプロジェクトをファイルから読み込んでdatagridview1に格納する
                Dim sr2 As New StreamReader(A, Encoding.Default, True)
                Do While sr2.Peek <> -1
                    HeaderList.Add(sr2.ReadLine)
                Loop
                Dim sw As Integer = HeaderList.Count - 1
                Dim Str0 As String = HeaderList.Item(0)
                Dim Str1 As String = HeaderList.Item(1)
                Dim Str2 As String = HeaderList.Item(2)
                ' The item ID is the file name without its extension, and its first letter gives
                ' the kind. For a path ending \p1\t3\a7.bak, the ID is a7, the task is t3 and the
                ' project is p1.
                Dim Sp2() = Split(Path.ChangeExtension(A, Nothing), Path.DirectorySeparatorChar)
                Dim WCount = Sp2.Count - 1
                Dim firstc As String = Sp2(WCount).Substring(0, 1)
                If firstc = "p" Then
                    DataGridView1.Rows.Add(Sp2(WCount), "", Sp2(WCount), "P", HeaderList.Item(0), HeaderList.Item(1), HeaderList.Item(2), HeaderList.Item(3), HeaderList.Item(4), HeaderList.Item(15))
                ElseIf firstc = "t" Then
                    DataGridView1.Rows.Add(Sp2(WCount), Sp2(WCount - 1), Sp2(WCount - 1), "T", HeaderList.Item(0), HeaderList.Item(1), HeaderList.Item(2), HeaderList.Item(3), HeaderList.Item(4), HeaderList.Item(15))
                ElseIf firstc = "a" Then
                    ' An action sits two folders below its project, so its task is the parent
                    ' folder and its project the grandparent.
                    DataGridView1.Rows.Add(Sp2(WCount), Sp2(WCount - 1), Sp2(WCount - 2), "A", HeaderList.Item(0), HeaderList.Item(1), HeaderList.Item(2), HeaderList.Item(3), HeaderList.Item(4), HeaderList.Item(15))
                End If

                sr2.Close()
            End If
        Next

        '/////////////////////////////
        'ノード色分け//////////////
        '/////////////////////////////
        Dim StartDate(DataGridView1.RowCount - 1) As Date
        Dim LimitDate(DataGridView1.RowCount - 1) As Date
        For i = 0 To DataGridView1.RowCount - 1 Step 1
            StartDate(i) = DataGridView1(7, i).Value
            LimitDate(i) = DataGridView1(8, i).Value
            TAName = Convert.ToString(DataGridView1(0, i).Value)
            statusF = Convert.ToString(DataGridView1(5, i).Value)
            Dim firstc As String = TAName.Substring(0, 1)
            ' Background by kind across all ten columns: one colour for projects, one for tasks,
            ' and green for any other first letter.
            If firstc = "p" Then
                For J = 0 To 9
                    DataGridView1(J, i).Style.BackColor = Color.FromArgb(245, 188, 169)
                Next
            ElseIf firstc = "t" Then
                For J = 0 To 9
                    DataGridView1(J, i).Style.BackColor = Color.FromArgb(169, 208, 245)
                Next
            Else
                For J = 0 To 9
                    DataGridView1(J, i).Style.BackColor = Color.FromArgb(129, 247, 129)
                Next

            End If


            '/ステータス色分け/////////////////////////////////////////////////////////////////////////////


            Dim StatusColor As String = Nothing
            ' The first status in status.txt equal to the cell text wins. The local StatusColor
            ' shadows the field, so Me.StatusColor is needed to reach the list.
            For j = 0 To StatusList.Count - 1
                If statusF = StatusList.Item(j) Then
                    StatusColor = CStr(Me.StatusColor.Item(j))
                    Exit For
                End If
            Next

            ' A status not in the list, or a colour name no Case matches, leaves the cell's
            ' default fore colour. The text from status.txt must equal a Case string exactly,
            ' including "DarkVilet".
            Select Case StatusColor
                Case "Red"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Red
                Case "Orange"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Orange
                Case "Yellow"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Yellow
                Case "Lime"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Lime
                Case "Green"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Green
                Case "Blue"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Blue
                Case "DarkVilet"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.DarkViolet
                Case "Black"
                    Me.DataGridView1(5, i).Style.ForeColor = Color.Black
            End Select
            '/ステータス色分け/終わり/////////////////////////////////////////////////////////////////////////////
        Next

        ' Shows how many rows the rebuilt grid holds.
        TextBox2.Text = DataGridView1.RowCount

    End Sub


    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick

        ' Negative indexes come from header clicks and are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' A right click makes the clicked cell current, so the delete and restore menu it
                ' attaches to the grid acts on that row.
                DataGridView1.CurrentCell = DataGridView1(e.ColumnIndex, e.RowIndex)
                ' Nothing in this form detaches the menu once it is set here.
                Me.DataGridView1.ContextMenuStrip =
                Me.ContextMenuStrip1
            End If
        End If
    End Sub
    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click

        ' Button2 makes No the default, so pressing Enter cancels.
        Dim Res As DialogResult = MessageBox.Show("削除してよろしいですか？",
         "確認",
         MessageBoxButtons.YesNo,
         MessageBoxIcon.Exclamation,
         MessageBoxDefaultButton.Button2)
        If Res = Windows.Forms.DialogResult.No Then
            '「いいえ」が選択された時
            Return
        End If

        Dim selectedRowIndex0 As Integer
        ' Uses the row made current by the right click in DataGridView1_CellMouseClick.
        selectedRowIndex0 = DataGridView1.CurrentRow.Index

        TAName = Convert.ToString(DataGridView1(0, selectedRowIndex0).Value)
        TName = Convert.ToString(DataGridView1(1, selectedRowIndex0).Value)
        PName = Convert.ToString(DataGridView1(2, selectedRowIndex0).Value)


        ' An empty ID skips every call, and only the refresh below still runs.
        If TAName = "" Then
        Else
            Dim firstc As String = TAName.Substring(0, 1)

            If firstc = "p" Then 'プロジェクトの場合

                ' A project is passed at level 1 with only its project name, taken from column 2,
                ' which holds its own ID.
                Call DeleteProject(WDir, PName, "", "", 1)

            ElseIf firstc = "t" Then 'タスクの場合
                ' For a task, column 1 holds the project, so the task name comes from the ID in
                ' TAName rather than TName.
                Call DeleteProject(WDir, PName, TAName, "", 2)

            ElseIf firstc = "a" Then  'アクションの場合

                ' An action passes its project, its task and its own ID at level 3.
                Call DeleteProject(WDir, PName, TName, TAName, 3)

            End If

        End If

        Call ShowDG1()

    End Sub

    ''' <summary>
    ''' Same confirm-and-delete path as the context menu, started by the Delete key. The CurrentRow
    ''' check skips it when no row is current.
    ''' </summary>
    Private Sub datagridview1_KeyDown(ByVal sender As Object, ByVal e As _
       System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        'Deleteキー
        If e.KeyCode = Keys.Delete AndAlso DataGridView1.CurrentRow IsNot Nothing Then

            Dim Res As DialogResult = MessageBox.Show("削除してよろしいですか？",
         "確認",
         MessageBoxButtons.YesNo,
         MessageBoxIcon.Exclamation,
         MessageBoxDefaultButton.Button2)
            If Res = Windows.Forms.DialogResult.No Then
                '「いいえ」が選択された時
                Return
            End If

            Dim selectedRowIndex0 As Integer
            selectedRowIndex0 = DataGridView1.CurrentRow.Index
            TAName = Convert.ToString(DataGridView1(0, selectedRowIndex0).Value)
            TName = Convert.ToString(DataGridView1(1, selectedRowIndex0).Value)
            PName = Convert.ToString(DataGridView1(2, selectedRowIndex0).Value)


            If TAName = "" Then
            Else
                Dim firstc As String = TAName.Substring(0, 1)

                If firstc = "p" Then 'プロジェクトの場合
                    Call DeleteProject(WDir, PName, "", "", 1)

                ElseIf firstc = "t" Then 'タスクの場合
                    Call DeleteProject(WDir, PName, TAName, "", 2)

                ElseIf firstc = "a" Then  'アクションの場合

                    Call DeleteProject(WDir, PName, TName, TAName, 3)

                End If

            End If

            Call ShowDG1()


        End If
    End Sub
    ''' <summary>
    ''' Restores the current row's item through RecoverProject, with the same name and level mapping
    ''' as deletion, and asks for no confirmation.
    ''' </summary>
    Private Sub RecoverRightMouse_Click(sender As Object, e As EventArgs) Handles RecoverRightMouse.Click
        Dim selectedRowIndex0 As Integer
        selectedRowIndex0 = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, selectedRowIndex0).Value)
        TName = Convert.ToString(DataGridView1(1, selectedRowIndex0).Value)
        PName = Convert.ToString(DataGridView1(2, selectedRowIndex0).Value)


        If TAName = "" Then
        Else
            Dim firstc As String = TAName.Substring(0, 1)

            If firstc = "p" Then 'プロジェクトの場合

                Call RecoverProject(WDir, PName, "", "", 1)

            ElseIf firstc = "t" Then 'タスクの場合

                Call RecoverProject(WDir, PName, TAName, "", 2)

            ElseIf firstc = "a" Then  'アクションの場合

                Call RecoverProject(WDir, PName, TName, TAName, 3)

            End If

        End If

        Call ShowDG1()
    End Sub

    ''' <summary>
    ''' Purges every listed item in one pass after a single confirmation.
    ''' </summary>
    Private Sub EmptyTrashButton_Click(sender As Object, e As EventArgs) Handles EmptyTrashButton.Click
        Dim Res As DialogResult = MessageBox.Show("削除してよろしいですか？",
         "確認",
         MessageBoxButtons.YesNo,
         MessageBoxIcon.Exclamation,
         MessageBoxDefaultButton.Button2)
        If Res = Windows.Forms.DialogResult.No Then
            '「いいえ」が選択された時
            Return
        End If

        ' Rows are read by index while the grid still holds the old listing, and ShowDG1 rebuilds
        ' it only once, after the loop ends.
        For I = 0 To DataGridView1.RowCount - 1
            TAName = Convert.ToString(DataGridView1(0, I).Value)
            TName = Convert.ToString(DataGridView1(1, I).Value)
            PName = Convert.ToString(DataGridView1(2, I).Value)


            If TAName = "" Then
            Else
                Dim firstc As String = TAName.Substring(0, 1)

                If firstc = "p" Then 'プロジェクトの場合
                    Call DeleteProject(WDir, PName, "", "", 1)

                ElseIf firstc = "t" Then 'タスクの場合
                    Call DeleteProject(WDir, PName, TAName, "", 2)

                ElseIf firstc = "a" Then  'アクションの場合

                    Call DeleteProject(WDir, PName, TName, TAName, 3)
                End If
            End If
        Next

        Call ShowDG1()

    End Sub

End Class
