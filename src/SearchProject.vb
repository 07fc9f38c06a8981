' Lists the project files found in the data folder as grid rows, filtered by status, owner,
' keyword and a latest end date, and can draw a Gantt chart of them in extra grid columns, either
' one per day or three per month. The data folder path comes from the registry, and Load fills
' StatusList/StatusColor and the two filter lists before the first ShowDG1 call. Every filter
' change, refresh and row action calls ShowDG1, which rereads every project file and rebuilds rows
' and chart columns from scratch. Context menu, double-click and Delete key handlers take the name
' in column 0 of the current row, build WDir\project\<name>.txt and pass it on to other forms or
' helpers.
Imports Microsoft.Win32
Imports System.IO
Imports System.Text

Public Class SearchProject
    ''' <summary>
    ''' Data folder root, read from the registry value "string" under Software\ps_lite\WDir in Load
    ''' and again in CreateButton_Click; every config and project path is built from it.
    ''' </summary>
    Private WDir As String
    ''' <summary>
    ''' Set to WDir &amp; "\project" before any ShowDG1 call, because ShowDG1 lists the files of
    ''' this folder.
    ''' </summary>
    Private ProjectDir As String
    ''' <summary>
    ''' Rebuilt by each row handler as WDir\project\&lt;column 0 text&gt;.txt before it is passed
    ''' on.
    ''' </summary>
    Private FullFileName As String
    Private PName As String
    Private TName As String
    Private AName As String
    ''' <summary>
    ''' Holds the column 0 text of the row a handler acts on; ShowDG1 also overwrites it while it
    ''' colours rows.
    ''' </summary>
    Private TAName As String
    ''' <summary>
    ''' Status names in status.txt order; StatusColor holds the colour name at the same index, so
    ''' both lists must stay the same length for the lookups in ShowDG1.
    ''' </summary>
    Private StatusList As New ArrayList
    Private StatusColor As New ArrayList
    ''' <summary>
    ''' First tab field of each owner.txt line, the same names that fill OwnerList1.
    ''' </summary>
    Private OwnerList As New ArrayList
    Private MacAdd As String
    Private MacAdd2 As String
    Private DtNow As Date
    Private DtNowString As String

    ''' <summary>
    ''' With no registry key nothing is loaded and the form stays open with an empty grid; a missing
    ''' status.txt or owner.txt shows a message and closes the form instead.
    ''' </summary>
    Private Sub SearchProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim RegKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not (RegKey Is Nothing) Then
            WDir = DirectCast(RegKey.GetValue("string"), String)
            RegKey.Close()
            ProjectDir = WDir & "\project"

            ' Default end-date filter a year from now, so ShowDG1 lists projects whose end date is
            ' on or before that day.
            End1.Value = DateTime.Now.AddDays(365)

            'ステイタス
            StatusList1.Items.Clear()
            Dim FileName As String
            FileName = WDir & "\config\status.txt"
            If Not System.IO.File.Exists(FileName) Then
                MsgBox("status.txtが見つかりません フォルダーを指定してください")
                Me.Close()
                Exit Sub
            End If

            ' Each status.txt line is read as name, tab, colour name; s1(1) needs the tab, and the
            ' colour name must match one of the Select Case texts in ShowDG1 to colour anything.
            Dim SR As New StreamReader(FileName, Encoding.Default)

            Dim s1() As String
            Do While SR.Peek <> -1
                s1 = Split(SR.ReadLine, vbTab)
                StatusList.Add(s1(0))
                StatusColor.Add(s1(1))
                StatusList1.Items.Add(s1(0))
            Loop
            SR.Close()

            'オーナー
            OwnerList1.Items.Clear()
            FileName = WDir & "\config\owner.txt"

            If Not System.IO.File.Exists(FileName) Then
                MsgBox("owner.txtが見つかりません")
                Me.Close()
                Exit Sub
            End If

            ' Only the first tab field is kept; a line with no tab is taken whole.
            Dim SR2 As New StreamReader(FileName, Encoding.Default)
            Do While SR2.Peek <> -1
                s1 = Split(SR2.ReadLine, vbTab)
                OwnerList.Add(s1(0))
                OwnerList1.Items.Add(s1(0))
            Loop
            SR2.Close()

            ' Runs only after both lists are filled, since ShowDG1 uses StatusList1.Text and
            ' OwnerList1.Text as filters and StatusList/StatusColor for colours.
            ShowDG1()
            'フォーム上にEnterの時だけ押せるボタンを追加(.NET FrameWork を使用した場合）
            Me.AcceptButton = RefreshButton
        End If

    End Sub
    ''' <summary>
    ''' Rereads the data folder from the registry, and opens CreateProject only when its config,
    ''' project and attached subfolders all exist.
    ''' </summary>
    Private Sub CreateButton_Click(sender As Object, f As EventArgs) Handles CreateButton.Click
        Dim RegKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)

        If RegKey Is Nothing Then
            MsgBox("データフォルダーを指定してください")
        Else
            WDir = DirectCast(RegKey.GetValue("string"), String)
            RegKey.Close()

            Dim ConfigDir As String
            Dim AttachedDir As String
            ConfigDir = WDir & "\config"
            ProjectDir = WDir & "\project"
            AttachedDir = WDir & "\attached"

            If System.IO.Directory.Exists(ConfigDir) And
                System.IO.Directory.Exists(ProjectDir) And
                System.IO.Directory.Exists(AttachedDir) Then
                ' Show is modeless, so the ShowDG1 call below runs at once, before anything is
                ' entered in the new form.
                Dim cp As New CreateProject("", "", "", "", 1, 1)
                cp.Show()

            Else
                MsgBox("データフォルダーを指定してください")
                Exit Sub
            End If
            ShowDG1()
        End If
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ShowDG1()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' CurrentRow is the right-clicked row, made current in DataGridView1_CellMouseClick; only
        ' names starting with "p" open CreateProject, with 2 as the fifth argument where
        ' CreateButton passes 1.
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TName = Convert.ToString(DataGridView1(1, r).Value)
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                FullFileName = WDir & "\project\" & TAName & ".txt"
                Dim cp As New CreateProject(FullFileName, TAName, "", "", 2, 1)
                cp.Show()
            End If
        End If
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Does the same as ToolStripMenuItem1_Click, so both menu entries open the same CreateProject
    ''' call.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TName = Convert.ToString(DataGridView1(1, r).Value)
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                FullFileName = WDir & "\project\" & TAName & ".txt"
                Dim cp As New CreateProject(FullFileName, TAName, "", "", 2, 1)
                cp.Show()
            End If
        End If
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Header double-clicks have a negative index and are skipped; unlike the menu handlers, any
    ''' non-empty name opens FormGantt, with no "p" prefix or file existence check.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        If ((e.RowIndex >= 0) AndAlso (e.ColumnIndex >= 0)) Then
            Dim r As Integer = DataGridView1.CurrentRow.Index
            TAName = Convert.ToString(DataGridView1(0, r).Value)
            If Not TAName = "" Then
                FullFileName = WDir & "\project\" & TAName & ".txt"
                Dim GC As New FormGantt(FullFileName, TAName)
                GC.Show()
            End If
            ShowDG1()
        End If
    End Sub

    ''' <summary>
    ''' The menu is attached only after a right-click on a data cell, so the grid shows no menu
    ''' before that and keeps it afterwards.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        '右クリックされた時はヘッダーならFalse、それ以外ならフォーカス
        If (e.RowIndex >= 0) AndAlso (e.ColumnIndex >= 0) Then
            If e.Button = MouseButtons.Right Then
                ' The clicked cell becomes current, so the menu items act on its row.
                DataGridView1.CurrentCell = DataGridView1(e.ColumnIndex, e.RowIndex)
                DataGridView1.ContextMenuStrip = ContextMenuStrip1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the chart only when the file exists; otherwise it reports that the file is missing and
    ''' rebuilds the grid from disk.
    ''' </summary>
    Private Sub 選択ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択ToolStripMenuItem.Click
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        FullFileName = WDir & "\project\" & TAName & ".txt"

        If System.IO.File.Exists(FullFileName) Then
            Dim GC As New FormGantt(FullFileName, TAName)
            GC.Show()
        Else
            MsgBox("ファイルが存在しません")
            ShowDG1()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as 選択ToolStripMenuItem_Click, for the second menu entry.
    ''' </summary>
    Private Sub 選択ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 選択ToolStripMenuItem1.Click
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        FullFileName = WDir & "\project\" & TAName & ".txt"

        If System.IO.File.Exists(FullFileName) Then
            Dim GC As New FormGantt(FullFileName, TAName)
            GC.Show()
        Else
            MsgBox("ファイルが存在しません")
            ShowDG1()
        End If
    End Sub

    ''' <summary>
    ''' Only names starting with "p" are passed to CopyProject; the grid is then rebuilt from disk.
    ''' </summary>
    Private Sub コピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem.Click
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                CopyProject(WDir, TAName, "", "", 1)
            End If
        End If
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Same CopyProject call as コピーToolStripMenuItem_Click; the FullFileName line below uses the
    ''' PName field, not the row name.
    ''' </summary>
    Private Sub コピーToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem1.Click
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TName = Convert.ToString(DataGridView1(1, r).Value)
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                CopyProject(WDir, TAName, "", "", 1)
            End If
        End If
        FullFileName = WDir & "\project\" & PName & ".txt"
        ShowDG1()
    End Sub

    ''' <summary>
    ''' No is the default button, so pressing Enter cancels; only Yes falls through to the
    ''' MoveProject call.
    ''' </summary>
    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        Select Case MessageBox.Show("ゴミ箱に移動してよろしいですか？", "確認",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Exclamation,
                                    MessageBoxDefaultButton.Button2)


            Case DialogResult.Yes
                '「Yes」が選択された時
            Case DialogResult.No
                '「No」が選択された時
                Exit Sub
        End Select

        Dim r As Integer = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                MoveProject(WDir, TAName, "", "", 1)
            End If
        End If
        ShowDG1()
    End Sub

    Private Sub 削除ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem1.Click
        Select Case MessageBox.Show("ゴミ箱に移動してよろしいですか？", "確認",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Exclamation,
                                    MessageBoxDefaultButton.Button2)


            Case DialogResult.Yes
                '「Yes」が選択された時
            Case DialogResult.No
                '「No」が選択された時
                Exit Sub
        End Select
        Dim r As Integer = DataGridView1.CurrentRow.Index
        TAName = Convert.ToString(DataGridView1(0, r).Value)
        If TAName <> "" Then
            If TAName.Substring(0, 1) = "p" Then
                MoveProject(WDir, TAName, "", "", 1)
            End If
        End If
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Makes the same MoveProject call as the delete menu items but with no Yes/No prompt; the
    ''' CurrentRow check covers an empty grid.
    ''' </summary>
    Private Sub datagridview1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If (e.KeyCode = Keys.Delete) AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            Dim r As Integer = DataGridView1.CurrentRow.Index
            TAName = Convert.ToString(DataGridView1(0, r).Value)
            If TAName <> "" Then
                If TAName.Substring(0, 1) = "p" Then
                    MoveProject(WDir, TAName, "", "", 1)
                End If
            End If
            ShowDG1()
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid as tab-separated text and does nothing when there are no rows.
    ''' </summary>
    Private Sub 保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click
        If DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim str As String
        Dim sb As New System.Text.StringBuilder()
        Dim sfd As New SaveFileDialog()

        sfd.FileName = "新しいファイル.txt"
        sfd.Filter = "テキストファイル(*.txt)|*.txt"
        sfd.FilterIndex = 2
        sfd.Title = "Save File as..."
        sfd.RestoreDirectory = True
        sfd.OverwritePrompt = True
        sfd.CheckPathExists = True

        If sfd.ShowDialog() = DialogResult.OK Then
            Dim rows As Integer = 0
            Dim cols As Integer = 0
            ' The header line skips column 0 and quotes each header from column 1 to the last,
            ' with a tab before each but the first and CRLF after the last; chart columns are
            ' exported too, each with the line break of its header inside the quotes.
            For cols = 1 To DataGridView1.Columns.Count - 1
                Select Case cols
                    Case 1
                        sb.Append("""" + DataGridView1.Columns(cols).HeaderText.ToString + """")
                    Case DataGridView1.Columns.Count - 1
                        sb.Append(vbTab + """" + DataGridView1.Columns(cols).HeaderText.ToString + """" + vbCrLf)
                    Case Else
                        sb.Append(vbTab + """" + DataGridView1.Columns(cols).HeaderText.ToString + """")
                End Select
            Next

            Dim MyValue As String
            For rows = 0 To DataGridView1.Rows.Count - 1
                For cols = 1 To DataGridView1.Columns.Count - 1
                    ' An empty or Nothing cell is written as a single space, so every field
                    ' between the quotes holds at least one character.
                    If Convert.ToString(DataGridView1.Rows(rows).Cells(cols).Value) = "" Then
                        MyValue = " "
                    Else
                        MyValue = DataGridView1.Rows(rows).Cells(cols).Value.ToString
                    End If
                    Select Case cols
                        Case 1
                            sb.Append("""" + MyValue + """")
                        Case DataGridView1.Columns.Count - 1
                            sb.Append(vbTab + """" + MyValue + """" + vbCrLf)
                        Case Else
                            sb.Append(vbTab + """" + MyValue + """")
                    End Select

                Next
            Next
            str = sfd.FileName

            ' Code page 932 is Shift-JIS, and False makes the writer overwrite any existing file.
            Dim data As New System.IO.StreamWriter(str, False, System.Text.Encoding.GetEncoding(932))
            data.Write(sb.ToString())
            data.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' ShowDG1 reads RadioButton1 for the day chart and RadioButton2 for the period chart.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ShowDG1()
    End Sub

    Private Sub ganttcheck_CheckedChanged(sender As Object, e As EventArgs) Handles ganttcheck.CheckedChanged
        ShowDG1()
    End Sub

    Private Sub StatusList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatusList1.SelectedIndexChanged
        ShowDG1()
    End Sub

    Private Sub OwnerList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OwnerList1.SelectedIndexChanged
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid in three passes: rows from the files that pass the filters, then colours
    ''' for the nine fixed columns, then, if ganttcheck is on, chart columns from index 9 in the day
    ''' or period layout.
    ''' </summary>
    Private Sub ShowDG1()
        Dim Ar() As String = IO.Directory.GetFiles(ProjectDir, "*.*", IO.SearchOption.TopDirectoryOnly)
        Dim FileName As String
        Dim StatusString As String
        Dim CheckS() As String
        Dim DtS As Date
        Dim DtE As Date
        Dim Status As String
        Dim PName As String

        DataGridView1.Rows.Clear()

        ' Columns 0 to 8 are the fixed ones that Rows.Add fills; each RemoveAt(9) shifts the next
        ' chart column into index 9, and the loop count is fixed on entry, so 40 columns give 31
        ' removals and leave 9.
        If DataGridView1.ColumnCount >= 9 Then
            Dim campNo As Integer
            For campNo = 9 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns.RemoveAt(9)
            Next
        End If

        For Each File In Ar
            FileName = File
            ' Files whose names carry "(", "-", "[" or "コピー" are left out of the list.
            Dim BaseName As String = Path.GetFileName(FileName)
            If Not (BaseName.Contains("(") Or BaseName.Contains("コピー") Or BaseName.Contains("-") Or BaseName.Contains("[")) Then
                ' The test runs on the whole path, so ".txt" anywhere in it passes.
                If FileName.Contains(".txt") Then
                    Dim conList As New ArrayList
                    Using SR As New StreamReader(FileName, Encoding.Default, False)
                    'リストに書き出し 
                    While SR.Peek() <> -1
                        ' Lines used below: 0 title, 1 status, 2 owner, 3 start date, 4 end date,
                        ' and 15 onward as the text searched by Keyword1.
                        conList.Add(SR.ReadLine())
                    End While

                    Dim mymaxInd As Integer = conList.Count - 1

                    Dim DtS1 As Date
                    Dim DtEx1 As Date
                    DtS1 = Date.Parse(conList(4))
                    DtEx1 = Date.Parse(End1.Text)

                    Dim TitleS As String
                    Dim StatusS As String
                    Dim OwnerS As String
                    TitleS = conList(0)
                    StatusS = conList(1)
                    OwnerS = conList(2)

                    ' String.Contains returns True for an empty string, so an empty status, owner
                    ' or keyword box matches every file; otherwise it is a substring match, so
                    ' status "A" also matches "AB".
                    If StatusS.Contains(StatusList1.Text) And OwnerS.Contains(OwnerList1.Text) And Date.Compare(DtS1, DtEx1) <= 0 Then
                        Dim i As Integer
                        ' A file with fewer than 16 lines never enters this loop and is never
                        ' listed; the first matching line adds the row, and Exit For keeps it to
                        ' one row per file.
                        For i = 15 To mymaxInd
                            If (CStr(conList(i)).Contains(Keyword1.Text) Or TitleS.Contains(Keyword1.Text)) Then
                                ' This takes the whole path without its extension, then its last
                                ' "\" part. For example, "C:\data\project\p012.txt" gives "p012".
                                Dim ArX As String() = Split(Path.ChangeExtension(FileName, Nothing), Path.DirectorySeparatorChar)
                                Dim listIndex As Integer = (ArX.Count) - 1
                                Dim ATRow As Integer
                                ATRow = CheckAttached(WDir, ArX(listIndex), "", "", 1)
                                DataGridView1.Rows.Add(ArX(listIndex), "大", conList(0), conList(1), conList(2), conList(3), conList(4), conList(15), ATRow)
                                Exit For
                            End If
                        Next
                    End If
                    End Using
                End If
            End If
        Next


        ' An upper bound of RowCount - 1 gives empty arrays when no row passed the filters.
        Dim DtSArray(DataGridView1.RowCount - 1) As Date
        Dim DtEArray(DataGridView1.RowCount - 1) As Date

        For i = 0 To DataGridView1.RowCount - 1 'ループ

            ' The cell text from the file is converted to Date here; the start and end arrays give
            ' the chart's range.
            DtSArray(i) = DataGridView1(5, i).Value
            DtEArray(i) = DataGridView1(6, i).Value

            TAName = Convert.ToString(DataGridView1(0, i).Value)
            StatusString = Convert.ToString(DataGridView1(3, i).Value)

            PName = TAName.Substring(0, 1)

            For j = 0 To 8
                ' Base background for the nine fixed columns of every row.
                DataGridView1(j, i).Style.BackColor = Color.FromArgb(245, 188, 169)
            Next

            ' A status not listed in status.txt leaves Status Nothing and the default colour.
            Status = Nothing
            For k = 0 To StatusList.Count - 1 'ループ1開始
                If StatusString = StatusList.Item(k) Then
                    Status = StatusColor.Item(k)
                    Exit For
                End If
            Next 'ループ1終了
            ' Only column 3, the status text, gets this colour as its foreground; the status.txt
            ' text must match exactly, and "DarkVilet" as written maps to DarkViolet.
            Select Case Status
                Case "Red"
                    DataGridView1(3, i).Style.ForeColor = Color.Red
                Case "Orange"
                    DataGridView1(3, i).Style.ForeColor = Color.Orange
                Case "Yellow"
                    DataGridView1(3, i).Style.ForeColor = Color.Yellow
                Case "Lime"
                    DataGridView1(3, i).Style.ForeColor = Color.Lime
                Case "Green"
                    DataGridView1(3, i).Style.ForeColor = Color.Green
                Case "Blue"
                    DataGridView1(3, i).Style.ForeColor = Color.Blue
                Case "DarkVilet"
                    DataGridView1(3, i).Style.ForeColor = Color.DarkViolet
                Case "Black"
                    DataGridView1(3, i).Style.ForeColor = Color.Black
            End Select
        Next 'ループ終了

        ' Min and Max below would throw on the empty arrays, and no chart columns are needed.
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        Dim DtSMin As Date
        Dim DtEMax As Date
        Dim Dtmax As Integer
        DtSMin = DtSArray.Min
        DtEMax = DtEArray.Max
        ' Days from the earliest start to the latest end; the day chart makes Dtmax + 1 columns,
        ' so day 1 to day 30 of one month gives Dtmax 29 and 30 columns.
        Dtmax = DateDiff("d", DtSMin, DtEMax)

        Dim Jun As Integer
        DtS = DtSMin
        DtE = DateTime.Now

        ' Header resizing is off while columns are added, then on again at the end with a height
        ' of 50 for the two-line headers.
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        If RadioButton1.Checked And ganttcheck.Checked Then


            Dim campNo As Integer
            Dim Mo As Integer
            Dim Day As Integer
            Dim DoW As Integer
            Dim DoWS As String
            Dim Span As Integer
            Dim HeadName As String
            ' Column campNo + 9 is the day DtSMin + campNo.
            For campNo = 0 To Dtmax
                Mo = DtS.Month
                Day = DtS.Day
                DoW = DtS.DayOfWeek
                DoWS = DtS.ToString("ddd")

                ' The first column and each 1st of a month show month/day and are 45 wide; other
                ' days show only the day number and are 25 wide.
                If Day = 1 Or campNo = 0 Then
                    HeadName = Convert.ToString(Mo) & "/" & Convert.ToString(Day) & vbCrLf & DoWS
                    Span = 45
                Else
                    HeadName = Convert.ToString(Day) & vbCrLf & DoWS
                    Span = 25
                End If

                DataGridView1.Columns.Add("day", HeadName)
                DataGridView1.Columns(campNo + 9).Width = Span
                DataGridView1.Columns(campNo + 9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' DayOfWeek 0 is Sunday (red header) and 6 is Saturday (blue header), both on a
                ' grey column.
                If DoW = 0 Then
                    DataGridView1.Columns(campNo + 9).DefaultCellStyle.BackColor = Color.LightGray
                    DataGridView1.Columns(campNo + 9).HeaderCell.Style.ForeColor = Color.Red
                End If
                If DoW = 6 Then
                    DataGridView1.Columns(campNo + 9).DefaultCellStyle.BackColor = Color.LightGray
                    DataGridView1.Columns(campNo + 9).HeaderCell.Style.ForeColor = Color.Blue
                End If
                ' Today's column turns light yellow; this runs after the weekend colours, so it
                ' wins on a weekend too.
                If Date.Compare(DtS.Date, DtE.Date) = 0 Then
                    DataGridView1.Columns(campNo + 9).DefaultCellStyle.BackColor = Color.LightYellow
                End If
                DtS = DtS.AddDays(1)
            Next

            Dim ind2 As Integer
            For ind2 = 0 To DataGridView1.RowCount - 1 'ループ

                StatusString = Convert.ToString(DataGridView1(3, ind2).Value)

                DtS = DataGridView1(5, ind2).Value
                DtE = DataGridView1(6, ind2).Value
                Dim Sn As Integer
                Dim En As Integer
                ' Sn counts days from the earliest start to this row's start, and En days from
                ' this row's end to the latest end, so the bar covers columns Sn + 9 to Dtmax + 9
                ' - En. With Dtmax 29, a start on day 5 and an end on day 10 give Sn 4, En 20 and
                ' columns 13 to 18, six days.
                Sn = DateDiff("d", DtSMin, DtS)
                En = DateDiff("d", DtE, DtEMax)

                Status = Nothing
                ' Same lookup as for the text colour, so the bar matches the colour of the status
                ' text.
                For k = 0 To StatusList.Count - 1 'ループ1開始
                    If StatusString = StatusList.Item(k) Then
                        Status = StatusColor.Item(k)
                        Exit For
                    End If
                Next 'ループ1終了

                Select Case Status
                    Case "Red"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Red
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Orange"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Orange
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Yellow"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Yellow
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Lime"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Lime
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Green"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Green
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Blue"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Blue
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "DarkVilet"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.DarkViolet
                            DataGridView1(Jun, ind2).Value = "x"
                        Next
                    Case "Black"
                        For Jun = Sn + 9 To Dtmax + 9 - En
                            DataGridView1(Jun, ind2).Style.BackColor = Color.Black
                        Next
                End Select

            Next 'ループ終了

        End If

        DtS = DtSMin
        Dim DtNowS As Date
        Dim Year1 As Integer
        Dim Mo1 As Integer
        Dim Day1 As Integer
        Dim DtNowM As Integer
        DtNowS = DateTime.Now
        Year1 = DtNowS.Year
        Mo1 = DtNowS.Month
        Day1 = DtNowS.Day
        DtNowM = Math.Ceiling(Dtmax / 30)

        Dim YEX As Integer
        Dim MOX As Integer
        Dim YEY As Integer
        Dim MOY As Integer

        ' The period chart runs from the month of the earliest start to the month of the latest
        ' end.
        YEX = DtSMin.Year
        MOX = DtSMin.Month
        YEY = DtEMax.Year
        MOY = DtEMax.Month

        If RadioButton2.Checked And ganttcheck.Checked Then

            Dim Jun2 As Integer
            Jun2 = 0

            Dim Span As Integer
            Dim Kind(2) As String
            ' Each month gets three period columns, one for each of these day bands.
            Kind = {"1-10", "11-20", "21-31"}
            Dim mon As String
            Dim day2 As String
            Dim HeadName As String
            Dim M1 As Integer
            Dim M2 As Integer
            Dim d2 As Integer
            Dim JunN As Integer = -1

            ' Each year adds the months M1 to M2 from these bounds; an earliest start in November
            ' and a latest end in February of the next year give November, December, January and
            ' February, 12 columns.
            For i = YEX To YEY
                If YEX = YEY Then
                    M1 = MOX
                    M2 = MOY
                End If

                If YEX < YEY Then
                    If i = YEX Then
                        M1 = MOX
                        M2 = 12
                    End If
                    If i > YEX And i < YEY Then
                        M1 = 1
                        M2 = 12
                    End If
                    If i = YEY Then
                        M1 = 1
                        M2 = MOY
                    End If
                End If


                For m = M1 To M2
                    For n1 = 0 To 2
                        ' With d2 at 11 the last band's upper bound is 3 * 11 = 33, so the bands
                        ' test as days 1-10, 11-20 and 21-33 and day 31 falls in the last.
                        If n1 = 2 Then
                            d2 = 11
                        Else
                            d2 = 10
                        End If

                        ' The header reads year.month, then the band label; mon holds the year and
                        ' day2 the month.
                        mon = Convert.ToString(i)
                        day2 = Convert.ToString(m)

                        HeadName = mon & "." & day2 & vbCrLf & Kind(n1)
                        Span = 50

                        DataGridView1.Columns.Add("day", HeadName)
                        DataGridView1.Columns(Jun2 + 9).Width = Span
                        DataGridView1.Columns(Jun2 + 9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                        ' This marks the period that holds today, and JunN keeps that column for
                        ' the light yellow fill below. It stays -1 when no period holds today.
                        If i = Year1 And m = Mo1 And Day1 > (n1 * 10) And Day1 <= (n1 + 1) * d2 Then
                            JunN = Jun2
                            DataGridView1.Columns(Jun2 + 9).HeaderCell.Style.ForeColor = Color.Red
                        End If
                        Jun2 = Jun2 + 1

                    Next 'n1 end
                Next 'm end
            Next 'i end

            ' For each row, the header loop's column order is walked again to find Sn, the band
            ' holding the start, and En, the band holding the end; a start on day 15 of the first
            ' month gives Sn 1, and an end on day 25 of the second month gives En 5.
            For ind3 = 0 To DataGridView1.RowCount - 1 'ループ

                StatusString = Convert.ToString(DataGridView1(4, ind3).Value)

                DtS = DataGridView1(5, ind3).Value
                DtE = DataGridView1(6, ind3).Value

                Dim YEXA As Integer
                Dim YEYA As Integer
                Dim MOXA As Integer
                Dim MOYA As Integer
                Dim DTXA As Integer
                Dim DTYA As Integer

                YEXA = DtS.Year
                YEYA = DtE.Year
                MOXA = DtS.Month
                MOYA = DtE.Month
                DTXA = DtS.Day
                DTYA = DtE.Day

                Dim Sn As Integer
                Dim En As Integer

                ' Jun2 restarts at 0 so its count follows the header loop; the two loops must walk
                ' years, months and bands in the same order.
                Jun2 = 0
                Dim Span2 As Integer

                For i = YEX To YEY
                    If YEX = YEY Then
                        M1 = MOX
                        M2 = MOY
                    End If

                    If YEX < YEY Then
                        If i = YEX Then
                            M1 = MOX
                            M2 = 12
                        End If
                        If i > YEX And i < YEY Then
                            M1 = 1
                            M2 = 12
                        End If
                        If i = YEY Then
                            M1 = 1
                            M2 = MOY
                        End If
                    End If

                    For m = M1 To M2
                        For n1 = 0 To 2
                            If n1 = 2 Then
                                d2 = 11
                            Else
                                d2 = 10
                            End If

                            '開始日終了日
                            If i = YEXA And m = MOXA And DTXA > (n1 * 10) And DTXA <= (n1 + 1) * d2 Then
                                Sn = Jun2
                            End If
                            If i = YEYA And m = MOYA And DTYA > (n1 * 10) And DTYA <= (n1 + 1) * d2 Then
                                En = Jun2
                            End If
                            Jun2 = Jun2 + 1
                        Next 'n1 end
                    Next 'm end
                Next 'i end

                If JunN >= 0 Then DataGridView1.Columns(JunN + 9).DefaultCellStyle.BackColor = Color.LightYellow

                StatusString = Convert.ToString(DataGridView1(3, ind3).Value)

                Status = Nothing
                For k = 0 To StatusList.Count - 1 'ループ1開始
                    If StatusString = StatusList.Item(k) Then
                        Status = StatusColor.Item(k)
                        Exit For
                    End If
                Next 'ループ1終了

                ' The bar fills period columns Sn to En inclusive, offset by the nine fixed
                ' columns.
                Select Case Status
                    Case "Red"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Red
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Orange"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Orange
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Yellow"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Yellow
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Lime"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Lime
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Green"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Green
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Blue"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Blue
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "DarkVilet"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.DarkViolet
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                    Case "Black"
                        For Jun2 = Sn To En
                            DataGridView1(Jun2 + 9, ind3).Style.BackColor = Color.Black
                            DataGridView1(Jun2 + 9, ind3).Value = "x"
                        Next
                End Select

            Next 'end of loop

        End If
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        ' A height of 50 leaves room for the two-line headers of both chart layouts.
        DataGridView1.ColumnHeadersHeight = 50
        ' Shows how many files passed the filters.
        TextBox2.Text = DataGridView1.RowCount
        ' Removes the selection the grid puts on its first cell, so no row starts highlighted.
        DataGridView1.ClearSelection()

    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub


End Class
