' Shows one project as a filtered, colour-coded tree in DataGridView1, optionally with a day-scale
' or month-scale Gantt timeline, and sends row actions (edit, new, copy, delete, report, export)
' to other forms and helpers. The working folder WDir comes from the current user's registry. The
' project file is WDir\project\<PName>.txt, its task files sit in the <PName> folder, and each
' task's action files sit in a subfolder named after that task. ShowDG1 rebuilds the whole grid
' and calls ShowAction once per task file, so action rows follow their task; most handlers set
' FullFileName and then call ShowDG1. The row level comes from the first letter of column 0 ('p',
' 't' or 'a'), and columns 1 and 0 supply TName and TAName for the handlers.
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Each ShowDG1 call clears every row and removes every column from index 10 on. Columns 0 to 9 are
''' therefore the fixed data columns, and anything after them is timeline built again on each
''' refresh.
''' </summary>
Public Class FormGantt
    Inherits System.Windows.Forms.Form

    Dim FullPath As String ' プロジェクトファイル名（フルパス指定）
    Dim PName As String ' プロジェクト名
    Dim TName As String ' タスク名
    Dim Aname As String ' アクション名
    Dim TAName As String ' 選択したタスク名・アクション名
    Dim ModeNum As Integer ' 動作モード
    Dim TypeNum As Integer ' 分類番号
    ''' <summary>
    ''' Index 0 is blank so both tables read by a 1-based number. The handlers below pass the same
    ''' kind of numbers to CreateProject: 1 from the new handlers and 2 from the edit handlers, then
    ''' 1, 2 or 3 for project, task or action rows.
    ''' </summary>
    Dim Mode() As String = {"", "新規", "編集", "削除"}
    Dim Type() As String = {"", "プロジェクト", "タスク", "アクション"}
    Dim MacAdd As String ' MACアドレス1
    Dim MacAdd2 As String ' MACアドレス2
    Dim DtNow As DateTime ' 日時
    Dim DtNowString As String ' 日時（文字列）
    Dim OrgFileName As String ' オリジナルファイル名
    Dim AttachDir As String ' 添付ファイル出力先フォルダ
    Dim IdArray(1000) As String
    Dim TitleArray(1000) As String
    Dim StatusArray(1000) As String
    Dim OwnerArray(1000) As String
    Dim WDir As String ' ワークフォルダー
    Dim ProjectDir As String ' プロジェクト格納パス
    Dim FullFileName As String ' フルパスのファイル名（拡張子あり）
    ''' <summary>
    ''' StatusList and StatusColor are parallel lists filled in file order by the constructor. Index
    ''' j of StatusList holds a status name from status.txt, and the same index of StatusColor holds
    ''' its colour name.
    ''' </summary>
    Dim StatusList As New ArrayList
    Dim StatusColor As New ArrayList
    Dim OwnerList As New ArrayList
    ''' <summary>
    ''' Both are copied from the combo boxes' Text at the start of each ShowDG1 and tested with
    ''' Contains. An empty selection lets every row through, and a partial text matches any value
    ''' that contains it.
    ''' </summary>
    Dim StatusSelected As String ' 状態の選択
    Dim OwnerSelected As String ' オーナーの選択
    Dim RadioGantt As Integer ' ガントチャートの表示の尺度
    ''' <summary>
    ''' These dates are shared scratch state. While rows are filtered, date2 holds the End1 cut-off,
    ''' which ShowAction also writes and reads. The chart code later reuses date1 and date2 for the
    ''' chart start, today and each row's start and end, and uses date3 and date4 for the chart end
    ''' and today.
    ''' </summary>
    Dim date1 As DateTime
    Dim date2 As DateTime
    Dim date3 As DateTime
    Dim date4 As DateTime

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() の呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' Stores the project, fills the status, owner and modified-window pickers, and then does the
    ''' first fill. If the registry key is missing, nothing after InitializeComponent runs, WDir
    ''' stays Nothing and the grid stays empty.
    ''' </summary>
    Public Sub New(ByVal FullPath1 As String, ByVal PName1 As String)

        Me.New()

        PName = PName1
        FullPath = FullPath1

        Dim line() As String

        Dim rkey As Microsoft.Win32.RegistryKey
        ' The key is opened read-only and the folder is read from its value named "string"; every
        ' path in this class is built from it.
        rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not IsNothing(rkey) Then
            WDir = DirectCast(rkey.GetValue("string"), String)
            ProjectDir = WDir & "\project"
            rkey.Close()

            ' テキストボックスの定型文を設定する
            End1.Value = Date.Now.AddDays(365)

            ' ステータスの選択肢の取得

            Dim filename As String
            ' Each line of status.txt is a status name, a tab, then a colour name. A line without
            ' a tab makes line(1) throw. The combo box lists the statuses in file order.
            filename = WDir & "\config\status.txt"
            Dim checkstream As StreamReader
            checkstream = New StreamReader(filename, System.Text.Encoding.Default)
            Dim linecheck As String
            While checkstream.Peek <> -1
                linecheck = checkstream.ReadLine()
                line = Split(linecheck, vbTab)
                StatusList.Add(line(0))
                StatusColor.Add(line(1))
                StatusList1.Items.Add(line(0))
            End While
            checkstream.Close()

            ' オーナーの選択肢の取得
            OwnerList1.Items.Clear()
            ' Only the first tab-separated field of each owner.txt line is used. It feeds both
            ' OwnerList and the owner combo box.
            filename = WDir & "\config\owner.txt"
            Dim checkstream1 As StreamReader
            checkstream1 = New StreamReader(filename, System.Text.Encoding.Default)
            Dim linecheck1 As String
            While checkstream1.Peek <> -1
                linecheck1 = checkstream1.ReadLine()
                line = Split(linecheck1, vbTab)
                OwnerList.Add(line(0))
                OwnerList1.Items.Add(line(0))
            End While
            checkstream1.Close()


            ModifyBox.Items.Clear()
            ModifyBox.Items.Add("24h")
            ModifyBox.Items.Add("3日")
            ModifyBox.Items.Add("7日")
            ' Setting SelectedIndex raises ModifyBox_SelectedIndexChanged, which calls ShowDG1
            ' while FullFileName is still Nothing. File.Exists returns False for that, so nothing
            ' is drawn, and the explicit call below does the first real fill.
            ModifyBox.SelectedIndex = 0

            ' ２回目のデータを入れるDataGridViewの呼び出し（表示形式プロジェクト）
            ShowDG1(FullPath1, PName1)

            ' Pressing Enter anywhere on the form clicks search, which rebuilds with the keyword
            ' and filters now on screen.
            Me.AcceptButton = search

        End If

    End Sub

    ''' <summary>
    ''' Appends one '小' row per action file in WDir\project\&lt;PName&gt;\&lt;TaskNum&gt;, using the
    ''' same status, owner, end-date and keyword tests as ShowDG1. Rows are only appended, so
    ''' calling this right after a task row places that task's actions under it. A missing task
    ''' folder simply returns.
    ''' </summary>
    Private Sub ShowAction(ByVal TaskNum As String)


        Dim FullPath1 As String

        FullPath1 = WDir & "\project\" & PName & "\" & TaskNum
        Dim Action() As String
        Dim ActionPath As String
        Dim LineCount As Integer ' アクションファイルの行数
        Dim L As Integer ' テキストの行をカウントするための変数
        Dim Item As String ' 追加する行のタイトル
        Dim Attached As Integer ' 添付有り無しアイコン付与
        Dim FileDate As DateTime
        Dim TodayDate As DateTime = Date.Now
        Dim TimeDiff1 As TimeSpan
        Try
            Action = Directory.GetFiles(FullPath1, "*.*", SearchOption.TopDirectoryOnly)
        Catch ex As System.IO.DirectoryNotFoundException
            Exit Sub
        End Try

        ' アクション一覧の配列番号をつけ、DataGridView1に格納
        For Each ActionPath In Action
            Dim BaseName As String = Path.GetFileName(ActionPath)
            ' Names containing '(' or 'コピー' are skipped. The '.txt' test is made on the full path,
            ' so subfolders and files without that text are ignored.
            If BaseName.Contains("(") = False _
            And BaseName.Contains("コピー") = False _
            And ActionPath.Contains(".txt") Then ' フォルダを検索するため拡張子を見ている

                Dim ActionList As New ArrayList
                Dim checkstream As StreamReader
                checkstream = New StreamReader(ActionPath, System.Text.Encoding.Default, False)

                Dim linecheck As String
                While checkstream.Peek <> -1
                    linecheck = checkstream.ReadLine()
                    ActionList.Add(linecheck)
                End While
                LineCount = ActionList.Count - 1

                ' Line index 4 of an action file is its planned end date. A file with fewer than
                ' five lines, or with text there that is not a date, makes this throw.
                Dim date5 = DateTime.Parse(ActionList(4)) '　完了予定日をdate5に代入

                ' With End1 empty, the comparison is against a date 36,500 days ahead, which lets
                ' every end date through.
                If End1.Text = "" Then
                    date2 = Date.Now.AddDays(365 * 100)
                Else
                    date2 = DateTime.Parse(End1.Text)
                End If

                ' ChangeExtension with Nothing drops the extension, and the last part after
                ' splitting on the separator becomes the row id. For example,
                ' '...\<task>\<name>.txt' gives '<name>'.
                Dim ActionFile() As String = Split(Path.ChangeExtension(ActionPath, Nothing), Path.DirectorySeparatorChar)
                Dim CountArray As Integer = ActionFile.Count - 1
                Dim ProjectTitle As String = ActionList(0)

                Dim ActionTitle1 As String = ActionList(1)
                ' This local TAName hides the field of the same name, so filtering here leaves the
                ' field that the menu handlers use untouched.
                Dim TAName As String = ActionList(2)

                ' An action row passes only if its status contains StatusSelected, its owner
                ' contains OwnerSelected, and its end date is on or before the cut-off in date2.
                If ActionTitle1.Contains(StatusSelected) And TAName.Contains(OwnerSelected) And DateTime.Compare(date5, date2) <= 0 Then

                    For L = 15 To LineCount
                        If CStr(ActionList(L)).Contains(Keyword1.Text) Or ProjectTitle.Contains(Keyword1.Text) Then
                            Item = "         |-->" + ActionList(0)
                            Attached = CheckAttached(WDir, PName, TaskNum, ActionFile(CountArray), 3)
                            DataGridView1.Rows.Add(
                                ActionFile(CountArray), TaskNum, "小", Item, ActionList(1), ActionList(2),
                                ActionList(3), ActionList(4), ActionList(15), Attached
                                                      )

                            FileDate = File.GetLastWriteTime(ActionPath) ' ファイルの最終更新日時を取得
                            TimeDiff1 = TodayDate - FileDate

                            ' The title cell turns red when the file was last written within the
                            ' window chosen in ModifyBox. For example, a file written 30 hours ago
                            ' turns red under '3日' and '7日' but not under '24h'.
                            If ModifyBox.Text = "24h" And TimeDiff1.TotalHours <= 24 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            If ModifyBox.Text = "3日" And TimeDiff1.TotalDays <= 3 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            If ModifyBox.Text = "7日" And TimeDiff1.TotalDays <= 7 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            Exit For

                        End If

                    Next
                End If
                checkstream.Close()

            End If
        Next
    End Sub


    ''' <summary>
    ''' Rebuilds from the project file using whatever filters, keyword and End1 value are showing
    ''' now.
    ''' </summary>
    Private Sub search_Click(sender As Object, e As EventArgs) Handles search.Click

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub


    ''' <summary>
    ''' Writes the visible grid, with the current filters already applied, to a user-chosen text
    ''' file. Nothing happens when the grid has no rows or the dialog is cancelled.
    ''' </summary>
    Private Sub 保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click
        '(保存 MenuStickを押す)
        '読み込まれているデータをファイルにエクスポートする
        'datagridviewに何もなければ処理中止
        If DataGridView1.Rows.Count = 0 Then
            Exit Sub
        End If

        'StringBuilderオブジェクトの作成
        Dim stb As New System.Text.StringBuilder()

        'ダイアログ変数定義
        Dim sfd As New SaveFileDialog

        'ファイル名設定
        sfd.FileName = "新しいファイル.txt"
        '[ファイルの種類]に表示する選択肢を指定する
        sfd.Filter = "テキストファイル(*.txt)|*.txt"
        '[ファイルの種類]ではじめから選択されているものを指定する
        sfd.FilterIndex = 2
        'タイトルを設定する
        sfd.Title = "Save File as..."
        'ダイアログを閉じる前に現在のディレクトリを復元する
        sfd.RestoreDirectory = True
        '既に存在するファイル名を指定したとき警告する
        'デフォルトでTrueなので指定する必要はない
        sfd.OverwritePrompt = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        sfd.CheckPathExists = True

        'ダイアログを表示する
        If sfd.ShowDialog() = DialogResult.OK Then
            '見出し行をバッファー変換
            Dim i As Integer
            Dim x As Integer
            Dim Word As String


            ' Columns 0 and 1 (the ids) are left out. Every header is double-quoted and separated
            ' by tabs, and the last column ends the line with CRLF.
            For i = 2 To DataGridView1.Columns.Count - 1
                Select Case i
                    Case 2

                        stb.Append("""" & DataGridView1.Columns(i).HeaderText.ToString & """")
                    Case DataGridView1.Columns.Count - 1

                        stb.Append(vbTab & """" & DataGridView1.Columns(i).HeaderText.ToString & """" & vbCrLf)
                    Case Else

                        stb.Append(vbTab & """" & DataGridView1.Columns(i).HeaderText.ToString & """")
                End Select
            Next

            For x = 0 To DataGridView1.Rows.Count - 1
                For i = 2 To DataGridView1.Columns.Count - 1

                    ' Convert.ToString turns Nothing into an empty string, so both empty and unset
                    ' cells are written as a single space inside the quotes.
                    If Convert.ToString(DataGridView1.Rows(x).Cells(i).Value) = "" Then
                        Word = " "
                    Else
                        Word = DataGridView1.Rows(x).Cells(i).Value.ToString
                    End If

                    Select Case i
                        Case 2
                            stb.Append("""" & Word & """")
                        Case DataGridView1.Columns.Count - 1
                            stb.Append(vbTab & """" & Word & """" & vbCrLf)
                        Case Else

                            stb.Append(vbTab & """" & Word & """")
                    End Select
                Next
            Next


            Dim filename As String
            filename = sfd.FileName

            ' The file is written in code page 932 (Shift_JIS) and overwrites any existing file;
            ' reading elsewhere in this class uses Encoding.Default.
            Dim checkstream As New StreamWriter(filename, False, System.Text.Encoding.GetEncoding(932))

            checkstream.Write(stb.ToString())
            ' Dispose flushes the buffered text and closes the file.
            checkstream.Dispose()

        End If

    End Sub


    ''' <summary>
    ''' Opens the editor for the selected row's level: the project file, a task file in the project
    ''' folder, or an action file in its task's folder. Only action rows fill column 1, so TName
    ''' matters only for them.
    ''' </summary>
    Private Sub 変更TopMenu_Click(sender As Object, e As EventArgs) Handles 変更TopMenu.Click
        '----------タスク名、操作件名をクリックした行から読み込む----------
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            ' The first letter of the id picks the level. Any letter other than 'p', 't' or 'a'
            ' opens nothing and only refreshes.
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                FullFileName = WDir & "\project\" & PName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, "", "", 2, 1)
                newform.Show()
            ElseIf TACode = "t" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                newform.Show()
            ElseIf TACode = "a" Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                newform.Show()
            End If

        End If

        ' Show returns at once because the form is not modal, so this refresh runs before anything
        ' is saved in the editor. Changes appear on a later refresh.
        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Does the same job as 変更TopMenu_Click but is reached from the grid's context menu.
    ''' CellMouseClick first makes the right-clicked cell current, so CurrentRow is that row.
    ''' </summary>
    Private Sub 変更MouseMenu_Click(sender As Object, e As EventArgs) Handles 変更MouseMenu.Click
        '----------タスク名、操作件名をクリックした行から読み込む----------

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                FullFileName = WDir & "\project\" & PName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, "", "", 2, 1)
                newform.Show()
            ElseIf TACode = "t" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                newform.Show()
            ElseIf TACode = "a" Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                newform.Show()
            End If

        End If

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' On each menu strip click, relabels the top new-item entry for the selected row. A project
    ''' row offers a mid-level (中分類) item in the task row colour, and task or action rows offer a
    ''' low-level (小分類) item in the action row colour.
    ''' </summary>
    Private Sub MenuStrip1_Click(sender As Object, e As EventArgs) Handles MenuStrip1.Click

        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                新規TopMenu.Text = "中分類を新規作成"
                新規TopMenu.BackColor = Color.FromArgb(169, 208, 245)
            ElseIf TACode = "t" Then
                新規TopMenu.Text = "小分類を新規作成"
                新規TopMenu.BackColor = Color.FromArgb(129, 247, 129)
            ElseIf TACode = "a" Then
                新規TopMenu.Text = "小分類を新規作成"
                新規TopMenu.BackColor = Color.FromArgb(129, 247, 129)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relabels the context menu's new-item entry for the current row as it opens, in the same way
    ''' MenuStrip1_Click does for the top menu.
    ''' </summary>
    Private Sub contextMenuStrip1_Opening(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Opening
        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                新規MouseMenu.Text = "中分類を新規作成"
                新規MouseMenu.BackColor = Color.FromArgb(169, 208, 245)
            ElseIf TACode = "t" Then
                新規MouseMenu.Text = "小分類を新規作成"
                新規MouseMenu.BackColor = Color.FromArgb(129, 247, 129)
            ElseIf TACode = "a" Then
                新規MouseMenu.Text = "小分類を新規作成"
                新規MouseMenu.BackColor = Color.FromArgb(129, 247, 129)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A project row creates a task (type 2). A task row creates an action (type 3) under that
    ''' task. An action row creates an action under its parent task TName, so new actions always
    ''' land at the action level.
    ''' </summary>
    Private Sub 新規MouseMenu_Click(sender As Object, e As EventArgs) Handles 新規MouseMenu.Click
        '----------タスク名、操作件名をクリックした行から読み込む----------

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 1, 2)
                newform.Show()
            ElseIf TACode = "t" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 1, 3)
                newform.Show()
            ElseIf TACode = "a" Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TName, "", 1, 3)
                newform.Show()
            End If

        End If

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Top-menu twin of 新規MouseMenu_Click, with a guard for when no row is current.
    ''' </summary>
    Private Sub 新規TopMenu_Click(sender As Object, e As EventArgs) Handles 新規TopMenu.Click
        '----------タスク名、操作件名をクリックした行から読み込む----------
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If PName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 1, 2)
                newform.Show()
            ElseIf TACode = "t" Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TAName, "", 1, 3)
                newform.Show()
            ElseIf TACode = "a" Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & ".txt"
                Dim newform As New CreateProject(FullFileName, PName, TName, "", 1, 3)
                newform.Show()
            End If

        End If

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Hands the selected item to CopyProject at level 1 (project), 2 (task, by TAName) or 3
    ''' (action, by TName and TAName), then rebuilds so the result can show.
    ''' </summary>
    Private Sub コピーMouseMenu_Click(sender As Object, e As EventArgs) Handles コピーMouseMenu.Click
        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If TAName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                CopyProject(WDir, PName, "", "", 1)
            ElseIf TACode = "t" Then
                CopyProject(WDir, PName, TAName, "", 2)
            ElseIf TACode = "a" Then
                CopyProject(WDir, PName, TName, TAName, 3)
            End If
        End If

        FullFileName = WDir & "\project\" & PName & ".txt"
        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Top-menu twin of コピーMouseMenu_Click, with a guard for when no row is current.
    ''' </summary>
    Private Sub コピーTopMenu_Click(sender As Object, e As EventArgs) Handles コピーTopMenu.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If TAName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                CopyProject(WDir, PName, "", "", 1)
            ElseIf TACode = "t" Then
                CopyProject(WDir, PName, TAName, "", 2)
            ElseIf TACode = "a" Then
                CopyProject(WDir, PName, TName, TAName, 3)
            End If
        End If

        FullFileName = WDir & "\project\" & PName & ".txt"
        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Asks first, with No as the default button; only Yes goes on. MoveProject receives the same
    ''' level numbers and names as the copy handlers. Deleting the project row also closes this
    ''' form.
    ''' </summary>
    Private Sub 削除TopMenu_Click(sender As Object, e As EventArgs) Handles 削除TopMenu.Click
        Select Case MessageBox.Show("ゴミ箱に移動してよろしいですか？", "確認", MessageBoxButtons.YesNo,
                                        MessageBoxIcon.Exclamation,
                                        MessageBoxDefaultButton.Button2)


            Case DialogResult.Yes
                'DialogResult.OK(On選択時の処理)

            Case DialogResult.No
                Exit Sub
        End Select

        ' This check comes after the prompt, so with no current row the user is asked and then
        ' nothing is moved.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If TAName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                MoveProject(WDir, PName, "", "", 1)
                Me.Close()
            ElseIf TACode = "t" Then
                MoveProject(WDir, PName, TAName, "", 2)
            ElseIf TACode = "a" Then
                MoveProject(WDir, PName, TName, TAName, 3)
            End If
        End If
        FullFileName = WDir & "\project\" & PName & ".txt"
        ShowDG1(FullFileName, PName)

    End Sub
    ''' <summary>
    ''' Context-menu twin of 削除TopMenu_Click; the row comes from the cell that CellMouseClick made
    ''' current.
    ''' </summary>
    Private Sub 削除MouseMenu_Click(sender As Object, e As EventArgs) Handles 削除MouseMenu.Click
        Select Case MessageBox.Show("ゴミ箱に移動してよろしいですか？", "確認", MessageBoxButtons.YesNo,
                                        MessageBoxIcon.Exclamation,
                                        MessageBoxDefaultButton.Button2)


            Case DialogResult.Yes
                'DialogResult.OK(On選択時の処理)

            Case DialogResult.No
                Exit Sub
        End Select

        Dim rndx As Integer = DataGridView1.CurrentRow.Index()
        TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
        TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

        If TAName <> "" Then

            Dim TACode As String
            TACode = TAName.Substring(0, 1)
            If TACode = "p" Then
                MoveProject(WDir, PName, "", "", 1)
                Me.Close()
            ElseIf TACode = "t" Then
                MoveProject(WDir, PName, TAName, "", 2)
            ElseIf TACode = "a" Then
                MoveProject(WDir, PName, TName, TAName, 3)
            End If
        End If
        FullFileName = WDir & "\project\" & PName & ".txt"
        ShowDG1(FullFileName, PName)

    End Sub


    ''' <summary>
    ''' The Delete key takes the same MoveProject path as the delete menus but shows no confirmation
    ''' prompt.
    ''' </summary>
    Private Sub datagridview1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DataGridView1.CurrentRow IsNot Nothing Then
            '----------タスク名、操作件名をクリックした行から読み込む----------

            Dim rndx As Integer = DataGridView1.CurrentRow.Index()
            TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
            TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

            If TAName <> "" Then

                Dim TACode As String
                TACode = TAName.Substring(0, 1)
                If TACode = "p" Then
                    MoveProject(WDir, PName, "", "", 1)
                    Me.Close()
                ElseIf TACode = "t" Then
                    MoveProject(WDir, PName, TAName, "", 2)
                ElseIf TACode = "a" Then
                    MoveProject(WDir, PName, TName, TAName, 3)
                End If
            End If

            FullFileName = WDir & "\project\" & PName & ".txt"
            ShowDG1(FullFileName, PName)

        End If
    End Sub
    ''' <summary>
    ''' Header cells report index -1 and are ignored. A right-click on a data cell attaches
    ''' ContextMenuStrip1 to the grid.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            If e.Button = MouseButtons.Right Then
                ' The clicked cell becomes current, so the menu handlers act on its row.
                Me.DataGridView1.CurrentCell = Me.DataGridView1(e.ColumnIndex, e.RowIndex)
                Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a data cell opens the same editor as the 変更 menus. The row comes from
    ''' CurrentRow, which the grid has already moved to the clicked cell.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then


            Dim rndx As Integer = DataGridView1.CurrentRow.Index()
            TName = System.Convert.ToString(DataGridView1(1, rndx).Value)
            TAName = System.Convert.ToString(DataGridView1(0, rndx).Value)

            If PName <> "" Then

                Dim TACode As String
                TACode = TAName.Substring(0, 1)
                If TACode = "p" Then
                    FullFileName = WDir & "\project\" & PName & ".txt"
                    Dim newform As New CreateProject(FullFileName, PName, "", "", 2, 1)
                    newform.Show()
                ElseIf TACode = "t" Then
                    FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                    Dim newform As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                    newform.Show()
                ElseIf TACode = "a" Then
                    FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                    Dim newform As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                    newform.Show()
                End If

            End If

            FullFileName = WDir & "\project\" & PName & ".txt"

            ShowDG1(FullFileName, PName)
        End If
    End Sub


    ''' <summary>
    ''' Each view option and filter change rebuilds everything. RadioButton1 picks the day scale,
    ''' RadioButton2 the month scale, and ganttcheck turns the timeline columns on or off.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub

    Private Sub ganttcheck_CheckedChanged(sender As Object, e As EventArgs) Handles ganttcheck.CheckedChanged

        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub

    Private Sub ModifyBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ModifyBox.SelectedIndexChanged
        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub

    Private Sub StatusList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StatusList1.SelectedIndexChanged
        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)

    End Sub

    Private Sub OwnerList1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OwnerList1.SelectedIndexChanged
        FullFileName = WDir & "\project\" & PName & ".txt"

        ShowDG1(FullFileName, PName)
    End Sub

    Private Sub ログ表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ログ表示ToolStripMenuItem.Click
        Dim newform As New logform(PName)
        newform.Show()

    End Sub
    ''' <summary>
    ''' CreateReport returns the report file path. Each action row ('a') in grid order then adds its
    ''' detail through CreateDetail, so the current filters decide which actions are included.
    ''' Process.Start opens the finished file with its associated program.
    ''' </summary>
    Private Sub レポート作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles レポート作成ToolStripMenuItem.Click
        Dim FileName As String
        FileName = CreateReport(WDir, PName)

        For LoopCount = 0 To DataGridView1.RowCount - 1 Step 1
            If CStr(DataGridView1.Item(0, LoopCount).Value.Substring(0, 1)) = "a" Then
                TName = DataGridView1.Item(1, LoopCount).Value
                Aname = DataGridView1.Item(0, LoopCount).Value
                CreateDetail(WDir, PName, TName, Aname, FileName)
            End If
        Next
        Process.Start(FileName)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid. It clears rows and timeline columns, re-reads WDir, adds the
    ''' project row, then each task row followed by its actions. It then colours rows by level and
    ''' status and, when ganttcheck is on, adds day or month columns and paints each row's bar. The
    ''' arguments overwrite the PName and FullPath fields.
    ''' </summary>
    Private Sub ShowDG1(ByVal FullPath1 As String, ByVal PName1 As String)
        '----------アクションテキストファイルの読み込み----------
        PName = PName1
        FullPath = FullPath1

        Dim LineCount As Integer ' タスクファイルの行数
        Dim i, j, k, p, n, m, N1, N2, N3, l1 As Integer ' 検索カウント
        Dim Item As String ' 追加する行のタイトル
        Dim color1 As String
        Dim Attached As Integer ' 添付有り無しアイコン付与
        Dim FileDate As DateTime
        Dim TodayDate As DateTime = Date.Now
        Dim TimeDiff1 As TimeSpan

        ' プロジェクトリストを格納する配列を定義（構造化配列）
        Dim ProjectList As New ArrayList
        DataGridView1.Rows.Clear()

        Dim j1 As Integer
        Dim y, m1, d, D1, WK, Y1 As Integer

        Dim wfrom As String
        Dim gantt As String
        Dim s2 As Integer
        Dim m2 As Integer
        Dim mday As String
        Dim y2 As String
        Dim m3 As String
        Dim sy, ey, sm, em As Integer
        ' ガントチャートのためのカラム削除
        For j1 = 10 To DataGridView1.ColumnCount - 1
            ' The For bound is read once, so the loop runs ColumnCount - 10 times, and removing
            ' index 10 each time peels off every column after the fixed ten.
            DataGridView1.Columns.RemoveAt(10)
        Next

        Dim rkey As Microsoft.Win32.RegistryKey
        ' The folder is read from the registry again on every rebuild, so WDir and ProjectDir
        ' always follow the stored value.
        rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not IsNothing(rkey) Then
            WDir = DirectCast(rkey.GetValue("string"), String)
            ProjectDir = WDir & "\project"
            rkey.Close()

            ' The filter values are captured once here, so ShowAction and every row in this pass
            ' use the same selection.
            StatusSelected = StatusList1.Text
            OwnerSelected = OwnerList1.Text

            'テキストファイルが存在するか否か
            If File.Exists(FullPath) Then

                Dim checkstream As StreamReader
                checkstream = New StreamReader(FullPath, System.Text.Encoding.Default)

                Dim linecheck As String
                'ファイルを読み込む
                While checkstream.Peek <> -1
                    linecheck = checkstream.ReadLine()
                    ProjectList.Add(linecheck)

                End While
                checkstream.Close()


                LineCount = ProjectList.Count - 1
                Dim projecttitle As String = ProjectList(0)
                Dim projectstatus As String = ProjectList(1)
                Dim projectowner As String = ProjectList(2)

                date1 = DateTime.Parse(ProjectList(4))
                If End1.Text = "" Then
                    date2 = Date.Now.AddDays(365 * 100)
                Else
                    date2 = DateTime.Parse(End1.Text)
                End If

                ' Filtering out the project row does not stop its tasks and actions from being
                ' listed below.
                If projectstatus.Contains(StatusSelected) And projectowner.Contains(OwnerSelected) And DateTime.Compare(date1, date2) <= 0 Then

                    For j = 15 To LineCount
                        If CStr(ProjectList(j)).Contains(Keyword1.Text) Or projecttitle.Contains(Keyword1.Text) Then

                            Attached = CheckAttached(WDir, PName, "", "", 1)
                            ' The project row uses PName as its id and leaves column 1 empty. Its
                            ' first letter is what the colouring and menu code test against 'p'.
                            DataGridView1.Rows.Add(
                                PName, "", "大", ProjectList(0), ProjectList(1), ProjectList(2),
                                ProjectList(3), ProjectList(4), ProjectList(15), Attached
                                                                  )

                            FileDate = File.GetLastWriteTime(FullPath) ' ファイルの最終更新日時を取得
                            TimeDiff1 = TodayDate - FileDate

                            If ModifyBox.Text = "24h" And TimeDiff1.TotalHours <= 24 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            If ModifyBox.Text = "3日" And TimeDiff1.TotalDays <= 3 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            If ModifyBox.Text = "7日" And TimeDiff1.TotalDays <= 7 Then
                                DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                            End If
                            Exit For
                        End If
                    Next
                End If

                Dim pPath As String = WDir & "\project\" & PName

                Try
                    For Each p1 As String In Directory.GetFiles(pPath, "*.*", SearchOption.TopDirectoryOnly)
                        Dim BaseName As String = Path.GetFileName(p1)
                        ' Task files also skip names containing '-' or '[', on top of the '(' and
                        ' 'コピー' rule that action files use.
                        If BaseName.Contains("(") = False _
                          And BaseName.Contains("コピー") = False _
                          And BaseName.Contains("-") = False _
                          And BaseName.Contains("[") = False _
                          And p1.Contains(".txt") Then ' フォルダを検索するため拡張子を見ている

                            Dim checkstream2 As StreamReader
                            checkstream2 = New StreamReader(p1, System.Text.Encoding.Default, False)

                            ' ProjectList is reused for each task file, so the project's own lines
                            ' are gone after this point.
                            ProjectList.Clear()
                            Dim linecheck2 As String
                            While checkstream2.Peek <> -1
                                linecheck2 = checkstream2.ReadLine()
                                ProjectList.Add(linecheck2)
                            End While
                            checkstream2.Close()

                            LineCount = ProjectList.Count - 1
                            ' This takes the full path without its extension and then its last
                            ' "\" part. For "...\project\P\name.txt" that gives "name".
                            Dim ProjectPath() As String = Split(Path.ChangeExtension(p1, Nothing), Path.DirectorySeparatorChar)

                            j = ProjectPath.Count - 1

                            Dim projectstatus1 As String = ProjectList(1)
                            Dim projectowner1 As String = ProjectList(2)

                            ' Tasks use the same three tests as the project row: status contains,
                            ' owner contains, and end date on or before date2.
                            If projectstatus1.Contains(StatusSelected) And projectowner1.Contains(OwnerSelected) = True _
                                And DateTime.Compare(DateTime.Parse(ProjectList(4)), date2) <= 0 Then

                                For m = 15 To LineCount
                                    If CStr(ProjectList(m)).Contains(Keyword1.Text) Or CStr(ProjectList(0)).Contains(Keyword1.Text) Then


                                        Item = "  |-->" + ProjectList(0)
                                        Attached = CheckAttached(WDir, PName, ProjectPath(j), "", 2)
                                        DataGridView1.Rows.Add(
                                        ProjectPath(j), "", "中", Item, ProjectList(1), ProjectList(2),
                                        ProjectList(3), ProjectList(4), ProjectList(15), Attached
                                                              )

                                        FileDate = File.GetLastWriteTime(p1) ' ファイルの最終更新日時を取得
                                        TimeDiff1 = TodayDate - FileDate

                                        If ModifyBox.Text = "24h" And TimeDiff1.TotalHours <= 24 Then
                                            DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                                        End If
                                        If ModifyBox.Text = "3日" And TimeDiff1.TotalDays <= 3 Then
                                            DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                                        End If
                                        If ModifyBox.Text = "7日" And TimeDiff1.TotalDays <= 7 Then
                                            DataGridView1(3, DataGridView1.RowCount - 1).Style.ForeColor = Color.Red
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If

                            ' Actions are listed for every task file that passes the name test,
                            ' even when the task row itself was filtered out. Actions can
                            ' therefore appear without their task row.
                            ShowAction(ProjectPath(j))

                        End If

                    Next

                Catch ex As System.IO.DirectoryNotFoundException

                End Try

                ' These arrays are sized to the final row count. With no rows they are empty, and
                ' the RowCount check below skips Min and Max.
                Dim Tstart(DataGridView1.RowCount - 1) As DateTime
                Dim Tend(DataGridView1.RowCount - 1) As DateTime

                For y = 0 To DataGridView1.RowCount - 1
                    ' The start and end cells hold the strings read from the files. Assigning them
                    ' to DateTime relies on VB's implicit conversion, so a start or end that is
                    ' not a date throws here.
                    Tstart(y) = DataGridView1.Item(6, y).Value
                    Tend(y) = DataGridView1.Item(7, y).Value


                    '----------------- タイトルの行の色をつける -----------------
                    Dim TACode As String
                    TAName = System.Convert.ToString(DataGridView1(0, y).Value)
                    wfrom = System.Convert.ToString(DataGridView1(6, y).Value)


                    ' Columns 0 to 9 take the level colour: salmon for project rows, blue for task
                    ' rows and green for action rows.
                    TACode = TAName.Substring(0, 1)
                    If TACode = "p" Then
                        For i = 0 To 9
                            DataGridView1(i, y).Style.BackColor = Color.FromArgb(245, 188, 169)
                        Next
                        DataGridView1(3, y).Style.BackColor = Color.FromArgb(245, 188, 169)

                    ElseIf TACode = "t" Then
                        For i = 0 To 9
                            DataGridView1(i, y).Style.BackColor = Color.FromArgb(169, 208, 245)
                        Next
                    ElseIf TACode = "a" Then
                        For i = 0 To 9
                            DataGridView1(i, y).Style.BackColor = Color.FromArgb(129, 247, 129)

                        Next
                    End If

                    gantt = System.Convert.ToString(DataGridView1(4, y).Value)

                    color1 = Nothing
                    ' Unlike the Contains filter, the colour lookup needs the status text to equal
                    ' a status.txt name exactly.
                    For j = 0 To StatusList.Count - 1
                        If gantt = StatusList(j) Then
                            color1 = StatusColor(j)
                            Exit For
                        End If
                    Next

                    ' A status that is missing from status.txt leaves color1 Nothing, so no case
                    ' applies.
                    Select Case color1
                        Case = "Red"
                            DataGridView1(4, y).Style.ForeColor = Color.Red
                        Case = "Orange"
                            DataGridView1(4, y).Style.ForeColor = Color.Orange
                        Case = "Yellow"
                            DataGridView1(4, y).Style.ForeColor = Color.Yellow
                        Case = "Lime"
                            DataGridView1(4, y).Style.ForeColor = Color.Lime
                        Case = "Green"
                            DataGridView1(4, y).Style.ForeColor = Color.Green
                        Case = "Blue"
                            DataGridView1(4, y).Style.ForeColor = Color.Blue
                        Case = "DarkVilet"
                            DataGridView1(4, y).Style.ForeColor = Color.DarkViolet
                        Case = "Black"
                            DataGridView1(4, y).Style.ForeColor = Color.Black

                    End Select

                Next


                If DataGridView1.RowCount <> 0 Then
                    ' The earliest start (t1) and latest end (t2) over all rows set the span of
                    ' both timeline scales.
                    Dim t1 As DateTime = Tstart.Min
                    Dim t2 As DateTime = Tend.Max 'タスク終了日一番先の日にちを算出


                    ' sub1 is the number of whole days from t1 to t2, so the day view gets sub1 +
                    ' 1 columns.
                    Dim sub1 As Integer = DateDiff("d", CDate(t1), CDate(t2))
                    date1 = t1
                    ' From here date2 is today, used to highlight today's column; the filter
                    ' cut-off it held earlier is no longer needed.
                    date2 = Date.Now
                    ' Header resizing stays off while columns are added and is turned back on
                    ' below with a height of 50, tall enough for the two-line headers.
                    DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

                    '----------------- 表示形式が日表示の場合 -----------------
                    If RadioButton1.Checked And ganttcheck.Checked Then
                        For k = 0 To sub1
                            y = date1.Month
                            d = date1.Day
                            WK = date1.DayOfWeek
                            mday = date1.ToString("ddd")

                            ' The first column and each 1st of a month show 'month/day' at width
                            ' 45. Other days show only the day number at width 25, and every
                            ' header has the weekday on a second line.
                            If d = 1 Or k = 0 Then
                                gantt = System.Convert.ToString(y) & "/" & System.Convert.ToString(d) & vbCrLf & mday
                                D1 = 45
                            Else
                                gantt = System.Convert.ToString(d) & vbCrLf & mday
                                D1 = 25
                            End If

                            DataGridView1.Columns.Add("day", gantt)
                            DataGridView1.Columns(k + 10).Width = D1
                            DataGridView1.Columns(k + 10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            ' DayOfWeek 0 is Sunday (grey column, red header) and 6 is Saturday
                            ' (grey column, blue header). Today's column turns light yellow after
                            ' these, so it replaces the grey when today is a weekend.
                            If WK = 0 Then
                                DataGridView1.Columns(k + 10).DefaultCellStyle.BackColor = Color.LightGray
                                DataGridView1.Columns(k + 10).HeaderCell.Style.ForeColor = Color.Red
                            End If
                            If WK = 6 Then
                                DataGridView1.Columns(k + 10).DefaultCellStyle.BackColor = Color.LightGray
                                DataGridView1.Columns(k + 10).HeaderCell.Style.ForeColor = Color.Blue
                            End If
                            If DateTime.Compare(date1.Date, date2.Date) = 0 Then
                                DataGridView1.Columns(k + 10).DefaultCellStyle.BackColor = Color.LightYellow
                            End If
                            date1 = date1.AddDays(1)
                        Next

                        For p = 0 To DataGridView1.RowCount - 1
                            ' 入力可能なタスクの場合開始日終了日を入れる
                            gantt = System.Convert.ToString(DataGridView1(4, p).Value)

                            date1 = DataGridView1.Item(6, p).Value
                            date2 = DataGridView1.Item(7, p).Value

                            ' s2 is the number of days from t1 to the row's start, and m2 the
                            ' number of days from the row's end to t2. With sub1 = 29, a row
                            ' starting 4 days after t1 and ending 20 days before t2 fills columns
                            ' 14 through 19.
                            s2 = DateDiff("d", CDate(t1), CDate(date1))
                            m2 = DateDiff("d", CDate(date2), CDate(t2))
                            color1 = Nothing
                            For j = 0 To StatusList.Count - 1
                                If gantt = StatusList(j) Then
                                    color1 = StatusColor(j)
                                    Exit For
                                End If
                            Next

                            Select Case color1
                                Case = "Red"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Red
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Orange"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Orange
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Yellow"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Yellow
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Lime"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Lime
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Green"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Green
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Blue"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Blue
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "DarkVilet"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.DarkViolet
                                        DataGridView1(n, p).Value = "x"
                                    Next
                                Case = "Black"
                                    For n = s2 + 10 To sub1 + 10 - m2
                                        DataGridView1(n, p).Style.BackColor = Color.Black

                                    Next

                            End Select

                        Next
                    End If

                    ' From here date1 is the chart start, date3 the chart end and date4 today. Y1,
                    ' N2 and d hold today's year, month and day for the month header highlight.
                    date1 = t1
                    date3 = t2
                    date4 = Date.Now

                    Y1 = date4.Year
                    N2 = date4.Month
                    d = date4.Day

                    D1 = Math.Ceiling(sub1 / 30)


                    Dim s11 As Integer = date1.Year
                    Dim m11 As Integer = date1.Month
                    Dim s12 As Integer = date3.Year
                    Dim m12 As Integer = date3.Month

                    '----------------- 表示形式が月表示の場合 -----------------

                    If RadioButton2.Checked And ganttcheck.Checked Then
                        ' The month view gives each month three columns headed 'year.month' with
                        ' '1-10', '11-20' or '21-31' below. i counts those columns from 0 in the
                        ' order they are added.
                        i = 0
                        l1 = -1
                        mday = "1-10"
                        Dim mday2() As String = {"1-10", "11-20", "21-31"}

                        ' Picks the month range for each year. For example, a span from month 11
                        ' of one year to month 2 of the next gives months 11 to 12, then 1 to 2:
                        ' four months and 12 columns.
                        For y = s11 To s12
                            If s11 = s12 Then
                                n = m11
                                m1 = m12
                            End If

                            If s11 < s12 Then
                                If y = s11 Then
                                    n = m11
                                    m1 = 12
                                End If
                                If y > s11 And y < s12 Then
                                    n = 1
                                    m1 = 12
                                End If
                                If y = s12 Then
                                    n = 1
                                    m1 = m12
                                End If
                            End If


                            For m = n To m1
                                j1 = 0
                                Do
                                    ' j only changes the upper test. Segments 0 and 1 accept days
                                    ' 1 to 10 and 11 to 20, and segment 2 accepts days 21 to 33 (3
                                    ' × 11), which covers every day from 21 to 31.
                                    If j1 = 2 Then
                                        j = 11
                                    Else
                                        j = 10
                                    End If
                                    y2 = System.Convert.ToString(y)
                                    m3 = System.Convert.ToString(m)
                                    gantt = y2 & "." & m3 & vbCrLf & mday2(j1)
                                    D1 = 50


                                    DataGridView1.Columns.Add("day", gantt)
                                    DataGridView1.Columns(i + 10).Width = D1
                                    DataGridView1.Columns(i + 10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                                    If y = Y1 And m = N2 Then
                                        ' The header of the segment holding today turns red, and
                                        ' its column index is kept in l1.
                                        If d > j1 * 10 And d <= (j1 + 1) * j Then
                                            ' l1 remembers today's segment for the yellow column.
                                            ' It stays -1 when no header segment contains today.
                                            l1 = i
                                            DataGridView1.Columns(i + 10).HeaderCell.Style.ForeColor = Color.Red
                                        End If

                                    End If


                                    i = i + 1
                                    j1 = j1 + 1
                                Loop While j1 <= 2
                            Next
                        Next


                        ' For each row, this walks the same year, month and segment order as the
                        ' headers, so i matches the column index. N1 becomes the segment holding
                        ' the row's start and N3 the segment holding its end. Continuing the
                        ' example above, a start on day 15 of the first month gives N1 = 1, and an
                        ' end on day 5 of the fourth month gives N3 = 9.
                        For p = 0 To DataGridView1.RowCount - 1
                            gantt = System.Convert.ToString(DataGridView1(4, p).Value)
                            date1 = DataGridView1.Item(6, p).Value
                            date2 = DataGridView1.Item(7, p).Value

                            sy = date1.Year
                            ey = date2.Year
                            sm = date1.Month
                            em = date2.Month
                            s2 = date1.Day
                            m2 = date2.Day

                            i = 0
                            For y = s11 To s12
                                If s11 = s12 Then
                                    n = m11
                                    m1 = m12
                                End If
                                If s11 < s12 Then
                                    If y = s11 Then
                                        n = m11
                                        m1 = 12
                                    End If
                                    If y > s11 And y < s12 Then
                                        n = 1
                                        m1 = 12
                                    End If
                                    If y = s12 Then
                                        n = 1
                                        m1 = m12
                                    End If
                                End If

                                For m = n To m1
                                    j1 = 0
                                    Do

                                        If j1 = 2 Then
                                            j = 11
                                        Else
                                            j = 10
                                        End If

                                        If y = sy And m = sm Then
                                            If s2 > j1 * 10 And s2 <= (j1 + 1) * j Then
                                                N1 = i
                                            End If
                                        End If
                                        If y = ey And m = em Then
                                            If m2 > j1 * 10 And m2 <= (j1 + 1) * j Then
                                                N3 = i
                                            End If
                                        End If
                                        i = i + 1
                                        j1 = j1 + 1
                                    Loop While j1 <= 2
                                Next
                            Next

                            ' This does not depend on the row, so it sets the same light yellow on
                            ' today's segment column each time.
                            If l1 >= 0 Then DataGridView1.Columns(l1 + 10).DefaultCellStyle.BackColor = Color.LightYellow


                            ' 入力可能なタスクの場合開始日終了日を入れる

                            color1 = Nothing
                            For j = 0 To StatusList.Count - 1
                                If gantt = StatusList(j) Then
                                    color1 = StatusColor(j)
                                    Exit For
                                End If
                            Next

                            ' Cells N1 to N3 (offset by 10 past the fixed columns) take the colour
                            ' of the row's status and an "x". A status with no known colour leaves
                            ' the row without a bar.
                            Select Case color1
                                Case = "Red"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Red
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Orange"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Orange
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Yellow"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Yellow
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Lime"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Lime
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Green"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Green
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Blue"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Blue
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "DarkVilet"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.DarkViolet
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next
                                Case = "Black"
                                    For i = N1 To N3
                                        DataGridView1(i + 10, p).Style.BackColor = Color.Black
                                        DataGridView1(i + 10, p).Value = "x"
                                    Next

                            End Select
                        Next

                    End If


                    DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
                    DataGridView1.ColumnHeadersHeight = 50


                    ' TextBox2 shows how many rows passed the filters.
                    TextBox2.Text = CStr(DataGridView1.RowCount)

                    ' The grid selects a cell on its own after a rebuild, and clearing that keeps
                    ' any row from looking selected.
                    DataGridView1.ClearSelection()
                Else
                    TextBox2.Text = CStr(DataGridView1.RowCount)
                End If

            End If
        End If


    End Sub

End Class
