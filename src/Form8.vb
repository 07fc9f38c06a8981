' Lists projects, their tasks and the tasks' actions from text files under a working folder read
' from the registry, filtered by status, owner, date and keyword, and can draw a Gantt chart after
' the data columns. Form8_Load reads the folder and the status and owner lists, then ShowDG1
' rebuilds the grid. ShowDG1 adds a row for each project file and calls ShowTask, which adds task
' rows and calls ShowAction for each task, so rows come out as project, then each task followed by
' its actions. The PName field carries the project from ShowDG1 into ShowAction, and the
' CurrentRow field counts the rows added so far. The filter controls, the refresh button and most
' menu handlers end by calling ShowDG1. The menu handlers read columns 0, 1 and 2 of the current
' row and branch on the first letter of the name in column 0.
Option Explicit On
Imports System.IO
Imports Microsoft.Win32
Public Class Form8
    ''' <summary>
    ''' WDir is the working folder taken from the registry, and ProjectDir is WDir plus \project.
    ''' PName, TName and TAName hold the project, parent and row names of the row last acted on.
    ''' PName also carries the project being listed from ShowDG1 into ShowAction. FullFileName holds
    ''' the path handed to CreateProject.
    ''' </summary>
    Dim WDir, ProjectDir, AttachDir, FullFileName, PName, TName, AName, TAName As String
    ''' <summary>
    ''' StatusList and StatusColor are filled together from the same status.txt line, so a status
    ''' name and its color name share an index; the color lookups in ShowDG1 depend on that pairing.
    ''' </summary>
    Dim StatusList As New ArrayList
    Dim StatusColor As New ArrayList
    Dim OwnerList As New ArrayList
    Dim StatusSelected, OwnerSelected, MacAdd, MacAdd2 As String
    Dim RadioGantt As Integer
    Dim DtNow As DateTime
    Dim DtNowString As String
    ''' <summary>
    ''' Index of the next grid row to be added. ShowDG1 sets it to 0 after clearing the rows, and
    ''' every Rows.Add in ShowDG1, ShowTask and ShowAction is followed by an increment. Before that
    ''' increment it therefore equals the index of the row just added, which is the row whose column
    ''' 10 gets marked.
    ''' </summary>
    Dim CurrentRow As Integer

    ''' <summary>
    ''' If the registry key is missing, none of the setup below runs, so the filter lists stay empty
    ''' and the grid is never filled.
    ''' </summary>
    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim regkey As Microsoft.Win32.RegistryKey
        ' The key is opened read-only, and its value named string is taken as the working folder.
        regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not regkey Is Nothing Then
            WDir = DirectCast(regkey.GetValue("string"), String)
            regkey.Close()
            ' End1 starts one year ahead. A file is listed only when the date on its line index 4
            ' is on or before End1, so by default anything dated within the next 365 days is
            ' shown.
            End1.Value = DateTime.Now.AddDays(365)

            StatusList1.Items.Clear()
            Dim FullFileName As String
            FullFileName = WDir & "\config\status.txt"
            ProjectDir = WDir & "\project"
            ' If status.txt is missing, the form closes before any file is read.
            If File.Exists(FullFileName) = False Then
                MsgBox("status.txtが見つかりません フォルダーを指定してください")
                Close()
                Exit Sub
            End If

            ' Each status.txt line must be a status name, a tab and a color name such as Red or
            ' Blue; a line with no tab has no lins(1). The name also goes into the StatusList1
            ' filter list.
            Dim Sr As New StreamReader(FullFileName, System.Text.Encoding.Default)
            Do While Sr.Peek <> -1
                Dim lins() As String = Split(Sr.ReadLine(), vbTab)
                StatusList.Add(lins(0))
                StatusColor.Add(lins(1))
                StatusList1.Items.Add(lins(0))
            Loop
            Sr.Close()

            OwnerList1.Items.Clear()
            FullFileName = WDir & "\config\owner.txt"
            ' Only the first tab-separated field of each owner.txt line is used, both for
            ' OwnerList and for the OwnerList1 filter.
            Dim Sr1 As New StreamReader(FullFileName, System.Text.Encoding.Default)
            Do While Sr1.Peek <> -1
                Dim lins() As String = Split(Sr1.ReadLine(), vbTab)
                OwnerList.Add(lins(0))
                OwnerList1.Items.Add(lins(0))
            Loop
            Sr1.Close()

            ModifyBox.Items.Clear()
            ModifyBox.Items.Add("24h")
            ModifyBox.Items.Add("3日")
            ModifyBox.Items.Add("7日")
            ' Setting SelectedIndex raises SelectedIndexChanged, and its handler calls ShowDG1, so
            ' the grid is first built here and then built again by the call at the end of Load.
            ModifyBox.SelectedIndex = 0

            ' Pressing Enter in the search boxes triggers RefreshButton, which refreshes the grid.
            ' Typing a keyword alone does not refresh.
            Me.AcceptButton = RefreshButton
            ShowDG1()
        End If
    End Sub
    ''' <summary>
    ''' Adds one row for each matching task file in the folder ProjectDir\ProjectNum, then lists
    ''' that task's actions through ShowAction. A project with no such folder is passed over through
    ''' the caught DirectoryNotFoundException.
    ''' </summary>
    Private Sub ShowTask(ProjectNum As String)

        Dim DtFile As DateTime = DateTime.Now
        Dim TaskDir As String
        Dim filenames() As String
        Dim File As String
        Dim Names As String()
        Dim AName As Integer
        Dim FileNum As Integer
        Dim LastNum As Integer

        Dim SDate, EDate As Date
        Dim Title As String
        Dim lins As String


        'Taskフォルダまでのパスを指定
        TaskDir = ProjectDir & "\" & ProjectNum
        'タスクフォルダまでのパスを入れてタスクフォルダ内のタスクファイル名を取得
        Try
            filenames = Directory.GetFiles(TaskDir, "*.*", SearchOption.TopDirectoryOnly)
        Catch ex As DirectoryNotFoundException
            Exit Sub
        End Try


        'タスクすべてループし、それぞれアクションを表示
        For Each File In filenames
            '(が含まれない かつ .txtを含むもの
            Dim BaseName As String = Path.GetFileName(File)
            ' Names containing ( or コピー are skipped. At this level, unlike project names in
            ' ShowDG1, names with - or [ are not excluded. The .txt test below is made on the full
            ' path.
            If (Not BaseName.Contains("(")) And (Not BaseName.Contains("コピー")) Then
                If File.Contains(".txt") Then

                    Dim Lin1 As New ArrayList
                    ' Lin1 holds the whole file, one entry per line: index 0 is the title, 1 the
                    ' status, 2 the owner, 3 and 4 feed columns 7 and 8 (the chart's start and
                    ' end), and index 15 onward is the body searched for the keyword.
                    Dim Sr1 As New StreamReader(File, System.Text.Encoding.Default, False)
                    Dim LinNum As Integer
                    Do While Sr1.Peek <> -1
                        Lin1.Add(Sr1.ReadLine())
                    Loop
                    Sr1.Close()
                    LinNum = Lin1.Count - 1

                    ' Line index 4 and End1.Text both go through DateTime.Parse, so each task file
                    ' needs a parseable date on its fifth line.
                    SDate = DateTime.Parse(Lin1(4))
                    EDate = DateTime.Parse(End1.Text)
                    Title = Lin1(0)
                    Dim Status As String = Lin1(1)
                    Dim Owner As String = Lin1(2)

                    ' The path without its extension is split on the separator, and the last piece
                    ' is the task's file name; for example, ...\project\p12\t3.txt gives t3.
                    Names = Split(Path.ChangeExtension(File, Nothing), Path.DirectorySeparatorChar)
                    AName = Names.Count - 1

                    ' FileNum is local and set only while CheckBox1 is ticked. With the box clear
                    ' it stays 0 for the whole call, so only text matches can add rows.
                    If CheckBox1.Checked = True Then
                        FileNum = FindAttached(WDir, ProjectNum, Names(AName), "", 2, Keyword1.Text)
                    End If

                    ' Status and owner are substring tests, so an empty selection matches every
                    ' file, and a selected status Done would also match Not Done.
                    If (Status.Contains(StatusList1.Text)) And (Owner.Contains(OwnerList1.Text)) And (DateTime.Compare(SDate, EDate) <= 0) Then
                        ' Body lines are scanned from index 15. The first hit adds one row and
                        ' leaves the loop, so each file adds at most one row. With an empty
                        ' keyword Contains is always true, so any file with at least 16 lines is
                        ' added. A file with fewer than 16 lines adds no row, even when its title
                        ' matches.
                        For i = 15 To LinNum
                            lins = Lin1(i)
                            If (lins.Contains(Keyword1.Text)) Or (Title.Contains(Keyword1.Text)) Or (FileNum > 0) Then
                                Dim lin2 As String
                                lin2 = "  |-->" + Lin1(0)
                                LastNum = CheckAttached(WDir, ProjectNum, Names(AName), "", 2)
                                DataGridView1.Rows.Add(Names(AName), ProjectNum, ProjectNum, "中", lin2, Lin1(1), Lin1(2), Lin1(3), Lin1(4), Lin1(15), LastNum)
                                ' The title cell turns red when the file was last written within
                                ' the window chosen in ModifyBox. The age is measured from DtFile,
                                ' taken once when ShowTask starts; for example, a file written 30
                                ' hours earlier is red under 3日 and 7日 but not under 24h.
                                Dim DateModify As Date = System.IO.File.GetLastWriteTime(File)
                                Dim ts As TimeSpan = DtFile - DateModify
                                If (ModifyBox.Text = "24h") And (ts.TotalHours <= 24) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "3日") And (ts.TotalDays <= 3) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "7日") And (ts.TotalDays <= 7) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                ' Column 10 is marked only when a keyword was typed and
                                ' FindAttached returned a positive count.
                                If (FileNum > 0) And (Keyword1.Text <> "") Then
                                    DataGridView1(10, CurrentRow).Style.ForeColor = Color.Red
                                End If
                                CurrentRow = CurrentRow + 1
                                Exit For
                            End If
                        Next

                    End If
                    ' ShowAction runs for every task file that passed the name test, even when the
                    ' task row itself was filtered out. An action row can therefore appear
                    ' directly under a project or an unrelated task row.
                    ShowAction(Names(AName))
                    Sr1.Close()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs the same scan as ShowTask one level lower: it reads the files in
    ''' ProjectDir\PName\TaskNum and adds rows marked 小. The project comes from the PName field, not
    ''' a parameter, so ShowDG1 has to set PName before it calls ShowTask.
    ''' </summary>
    Private Sub ShowAction(TaskNum As String)

        Dim DtFile As DateTime = DateTime.Now
        Dim ActDir As String
        Dim filenames() As String
        Dim File As String
        Dim AName As Integer
        Dim Names As String()
        Dim FileNum As Integer
        Dim LastNum As Integer

        Dim SDate, EDate As Date
        Dim Title As String
        Dim lins As String

        'Actionフォルダまでのパスを指定
        ActDir = ProjectDir & "\" & PName & "\" & TaskNum
        'アクションフォルダまでのパスを入れてアクションフォルダ内のファイル名を取得
        Try
            ' A task with no action folder adds no action rows.
            filenames = Directory.GetFiles(ActDir, "*.*", SearchOption.TopDirectoryOnly)
        Catch ex As DirectoryNotFoundException
            Exit Sub
        End Try

        'ふぁいるすべてループし、ないよう格納
        For Each File In filenames
            '(が含まれない かつ .txtを含むもの
            Dim BaseName As String = Path.GetFileName(File)
            If (Not BaseName.Contains("(")) And (Not BaseName.Contains("コピー")) Then
                If File.Contains(".txt") Then

                    Dim Lin1 As New ArrayList
                    ' This stream is closed only at the end of the loop body, after the row has
                    ' been added.
                    Dim Sr1 As New StreamReader(File, System.Text.Encoding.Default, False)
                    Dim LinNum As Integer
                    Do While Sr1.Peek <> -1
                        Lin1.Add(Sr1.ReadLine())
                    Loop
                    LinNum = Lin1.Count - 1

                    SDate = DateTime.Parse(Lin1(4))
                    EDate = DateTime.Parse(End1.Text)
                    Title = Lin1(0)
                    Dim Status As String = Lin1(1)
                    Dim Owner As String = Lin1(2)

                    Names = Split(Path.ChangeExtension(File, Nothing), Path.DirectorySeparatorChar)
                    AName = Names.Count - 1

                    If CheckBox1.Checked = True Then
                        ' FindAttached gets the project, task and action names with level 3,
                        ' matching the level 1 call in ShowDG1 and the level 2 call in ShowTask.
                        FileNum = FindAttached(WDir, PName, TaskNum, Names(AName), 3, Keyword1.Text)
                    End If

                    If (Status.Contains(StatusList1.Text)) And (Owner.Contains(OwnerList1.Text)) And (DateTime.Compare(SDate, EDate) <= 0) Then
                        For i = 15 To LinNum
                            lins = Lin1(i)
                            If (lins.Contains(Keyword1.Text)) Or (Title.Contains(Keyword1.Text)) Or (FileNum > 0) Then
                                Dim lin2 As String
                                lin2 = "         |-->" + Lin1(0)
                                LastNum = CheckAttached(WDir, PName, TaskNum, Names(AName), 3)
                                ' Column 1 holds the task and column 2 the project. The menu
                                ' handlers use these two columns to rebuild the action file's
                                ' path.
                                DataGridView1.Rows.Add(Names(AName), TaskNum, PName, "小", lin2, Lin1(1), Lin1(2), Lin1(3), Lin1(4), Lin1(15), LastNum)
                                Dim DateModify As Date = System.IO.File.GetLastWriteTime(File)
                                Dim ts As TimeSpan = DtFile - DateModify
                                If (ModifyBox.Text = "24h") And (ts.TotalHours <= 24) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "3日") And (ts.TotalDays <= 3) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "7日") And (ts.TotalDays <= 7) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (FileNum > 0) And (Keyword1.Text <> "") Then
                                    DataGridView1(10, CurrentRow).Style.ForeColor = Color.Red
                                End If
                                CurrentRow = CurrentRow + 1
                                Exit For
                            End If
                        Next
                    End If

                    Sr1.Close()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clicks on headers (index -1) are ignored. The context menu is attached to the grid only
    ''' after a right-click on a data cell, which becomes current so the menu acts on its row.
    ''' </summary>
    Private Sub DataGridView1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        If e.RowIndex >= 0 Then
            If e.ColumnIndex >= 0 Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    DataGridView1.CurrentCell = DataGridView1(e.ColumnIndex, e.RowIndex)
                    ' Once set, the menu stays attached to the grid, so later right-clicks
                    ' anywhere on the grid open it too.
                    DataGridView1.ContextMenuStrip = ContextMenuStrip1
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens CreateProject on the file behind the current row, passing 2 as the fifth argument and
    ''' the level as the sixth (1 project, 2 task, 3 action). The level comes from the first letter
    ''' of the name in column 0; any other letter opens nothing.
    ''' </summary>
    Private Sub 変更ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 変更ToolStripMenuItem.Click

        Dim CurrentRow As Integer
        Dim TACode As String
        CurrentRow = DataGridView1.CurrentRow.Index
        ' Every row type fills column 2 with its project name, so this guard skips only rows whose
        ' project cell is empty.
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)

        If PName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                ' The path for each level is project\PName.txt, project\PName\task.txt, or
                ' project\PName\task\action.txt. For an action row, column 1 supplies the task.
                FullFileName = WDir & "\project\" & PName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, "", "", 2, 1)
                newf.Show()
            ElseIf String.Compare(TACode, "t") = 0 Then
                ' For a task row the name in column 0 is the task itself, so it fills the task
                ' slot.
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                newf.Show()

            ElseIf String.Compare(TACode, "a") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                newf.Show()

            End If

        End If
        ' FullFileName is left pointing at the project file, whichever level was opened.
        FullFileName = WDir & "\project\" & PName & ".txt"
    End Sub

    ''' <summary>
    ''' Does the same as the 変更 handler above, for the second 変更 menu item.
    ''' </summary>
    Private Sub 変更ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 変更ToolStripMenuItem1.Click
        Dim CurrentRow As Integer
        Dim TACode As String
        CurrentRow = DataGridView1.CurrentRow.Index
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)


        If PName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                FullFileName = WDir & "\project\" & PName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, "", "", 2, 1)
                newf.Show()
            ElseIf String.Compare(TACode, "t") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                newf.Show()

            ElseIf String.Compare(TACode, "a") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                newf.Show()

            End If

        End If
        FullFileName = WDir & "\project\" & PName & ".txt"
    End Sub



    ''' <summary>
    ''' Opens the same editor as the 変更 items for the double-clicked row. It reads the grid's
    ''' current row rather than e.RowIndex, so it depends on the first click having made the clicked
    ''' cell current.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim CurrentRow As Integer
        If e.RowIndex >= 0 Then
            If e.ColumnIndex >= 0 Then
                Dim TACode As String
                CurrentRow = DataGridView1.CurrentRow.Index
                TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
                TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
                PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

                If TAName <> "" Then
                    TACode = TAName.Substring(0, 1)

                    If String.Compare(TACode, "p") = 0 Then
                        FullFileName = WDir & "\project\" & PName & ".txt"
                        Dim newf As New CreateProject(FullFileName, PName, "", "", 2, 1)
                        newf.Show()
                    ElseIf String.Compare(TACode, "t") = 0 Then
                        FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                        Dim newf As New CreateProject(FullFileName, PName, TAName, "", 2, 2)
                        newf.Show()

                    ElseIf String.Compare(TACode, "a") = 0 Then
                        FullFileName = WDir & "\project\" & PName & "\" & TName & "\" & TAName & ".txt"
                        Dim newf As New CreateProject(FullFileName, PName, TName, TAName, 2, 3)
                        newf.Show()

                    End If

                End If
                FullFileName = WDir & "\project\" & PName & ".txt"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens CreateProject with 1 as the fifth argument instead of 2. It does not read column 2, so
    ''' PName is whatever the field last held: the last project listed by ShowDG1, or the row from
    ''' an earlier menu action.
    ''' </summary>
    Private Sub 新規TopMenu_Click(sender As Object, e As EventArgs)
        Dim CurrentRow As Integer
        Dim TACode As String
        CurrentRow = DataGridView1.CurrentRow.Index
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)


        If PName <> "" Then
            TACode = TAName.Substring(0, 1)

            ' A project row leads to a level 2 entry under the project's row name. A task row
            ' leads to level 3 under that task. An action row leads to level 3 under its task,
            ' taken from column 1.
            If String.Compare(TACode, "p") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 1, 2)
                newf.Show()
            ElseIf String.Compare(TACode, "t") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 1, 3)
                newf.Show()

            ElseIf String.Compare(TACode, "a") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TName, "", 1, 3)
                newf.Show()

            End If

        End If
        ' ShowDG1 runs as soon as Show returns, before anything is entered in the window it
        ' opened.
        ShowDG1()
    End Sub
    ''' <summary>
    ''' Does the same as 新規TopMenu_Click.
    ''' </summary>
    Private Sub 新規MouseMenu_Click(sender As Object, e As EventArgs)
        Dim CurrentRow As Integer
        Dim TACode As String
        CurrentRow = DataGridView1.CurrentRow.Index
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)


        If PName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 1, 2)
                newf.Show()
            ElseIf String.Compare(TACode, "t") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TAName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TAName, "", 1, 3)
                newf.Show()

            ElseIf String.Compare(TACode, "a") = 0 Then
                FullFileName = WDir & "\project\" & PName & "\" & TName & ".txt"
                Dim newf As New CreateProject(FullFileName, PName, TName, "", 1, 3)
                newf.Show()

            End If

        End If
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Passes the current row's item to CopyProject with level 1, 2 or 3 and the same names the
    ''' edit handlers use, then rebuilds the grid.
    ''' </summary>
    Private Sub コピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem.Click
        Dim CurrentRow As Integer
        Dim TACode As String

        CurrentRow = DataGridView1.CurrentRow.Index

        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

        If TAName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                CopyProject(WDir, PName, "", "", 1)
            ElseIf String.Compare(TACode, "t") = 0 Then
                CopyProject(WDir, PName, TAName, "", 2)
            ElseIf String.Compare(TACode, "a") = 0 Then
                CopyProject(WDir, PName, TName, TAName, 3)
            End If

        End If

        ShowDG1()
    End Sub

    ''' <summary>
    ''' Does the same as the コピー handler above, for the second menu item.
    ''' </summary>
    Private Sub コピーToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem1.Click
        Dim CurrentRow As Integer
        Dim TACode As String

        CurrentRow = DataGridView1.CurrentRow.Index

        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

        If TAName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                CopyProject(WDir, PName, "", "", 1)
            ElseIf String.Compare(TACode, "t") = 0 Then
                CopyProject(WDir, PName, TAName, "", 2)
            ElseIf String.Compare(TACode, "a") = 0 Then
                CopyProject(WDir, PName, TName, TAName, 3)
            End If

        End If

        ShowDG1()
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        Const message As String = "ゴミ箱に移動してよろしいですか？"
        Const caption As String = "確認"
        ' The confirmation defaults to No (Button2), so pressing Enter does not delete; only Yes
        ' continues.
        Select Case MessageBox.Show(message, caption, _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Exclamation, _
                                MessageBoxDefaultButton.Button2)

            Case System.Windows.Forms.DialogResult.Yes
                'Yesがクリックされたとき
            Case System.Windows.Forms.DialogResult.No
                'Noがクリックされたとき
                Exit Sub
        End Select

        Dim CurrentRow As Integer
        Dim TACode As String

        CurrentRow = DataGridView1.CurrentRow.Index

        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

        If TAName <> "" Then
            TACode = TAName.Substring(0, 1)

            ' Project, task and action rows all go to the trash through MoveProject.
            If String.Compare(TACode, "p") = 0 Then
                ' For an action row, column 1 gives the task it sits under.
                MoveProject(WDir, PName, "", "", 1)
            ElseIf String.Compare(TACode, "t") = 0 Then
                MoveProject(WDir, PName, TAName, "", 2)
            ElseIf String.Compare(TACode, "a") = 0 Then
                MoveProject(WDir, PName, TName, TAName, 3)
            End If

        End If

        ShowDG1()
    End Sub

    Private Sub 削除ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem1.Click
        Const message As String = "ゴミ箱に移動してよろしいですか？"
        Const caption As String = "確認"
        Select Case MessageBox.Show(message, caption, _
                                MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Exclamation, _
                                MessageBoxDefaultButton.Button2)

            Case System.Windows.Forms.DialogResult.Yes
                'Yesがクリックされたとき
            Case System.Windows.Forms.DialogResult.No
                'Noがクリックされたとき
                Exit Sub
        End Select

        Dim CurrentRow As Integer
        Dim TACode As String

        CurrentRow = DataGridView1.CurrentRow.Index

        TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
        TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
        PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

        If TAName <> "" Then
            TACode = TAName.Substring(0, 1)

            If String.Compare(TACode, "p") = 0 Then
                MoveProject(WDir, PName, "", "", 1)
            ElseIf String.Compare(TACode, "t") = 0 Then
                MoveProject(WDir, PName, TAName, "", 2)
            ElseIf String.Compare(TACode, "a") = 0 Then
                MoveProject(WDir, PName, TName, TAName, 3)
            End If

        End If

        ShowDG1()
    End Sub
    ''' <summary>
    ''' The Delete key sends the current row's item to MoveProject without the confirmation the menu
    ''' items show. It acts only when a row is current.
    ''' </summary>
    Private Sub datagridview1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DataGridView1.CurrentRow IsNot Nothing Then

            Dim CurrentRow As Integer
            Dim TACode As String

            CurrentRow = DataGridView1.CurrentRow.Index

            TAName = Convert.ToString(DataGridView1(0, CurrentRow).Value)
            TName = Convert.ToString(DataGridView1(1, CurrentRow).Value)
            PName = Convert.ToString(DataGridView1(2, CurrentRow).Value)

            If TAName <> "" Then
                TACode = TAName.Substring(0, 1)

                If String.Compare(TACode, "p") = 0 Then
                    MoveProject(WDir, PName, "", "", 1)
                ElseIf String.Compare(TACode, "t") = 0 Then
                    MoveProject(WDir, PName, TAName, "", 2)
                ElseIf String.Compare(TACode, "a") = 0 Then
                    MoveProject(WDir, PName, TName, TAName, 3)
                End If

            End If

            ShowDG1()
        End If
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        ShowDG1()
    End Sub

    ''' <summary>
    ''' Exports the grid from column 3 onward as quoted, tab-separated text: one header line, then
    ''' one line per row. Chart columns are included when they are present.
    ''' </summary>
    Private Sub 保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click
        If DataGridView1.Rows.Count = 0 Then Exit Sub
        Dim Str As System.Text.StringBuilder = New System.Text.StringBuilder()
        Dim StrValue As String
        Dim i, j As Integer
        Dim NewPath As String

        Dim newDlg As New SaveFileDialog()

        'はじめのファイル名を指定する

        newDlg.FileName = "新しいファイル.txt"
        '[ファイルの種類]に表示される選択肢を指定する
        newDlg.Filter = "テキストファイル(*.txt)|*.txt"

        '[ファイルの種類]ではじめに選択されるものを指定する
        newDlg.FilterIndex = 2
        'タイトルを設定する
        newDlg.Title = "Save File as..."
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        newDlg.RestoreDirectory = True
        '既に存在するファイル名を指定したとき警告を表示する
        newDlg.OverwritePrompt = True
        '存在しないパスが指定されたとき警告を表示する
        newDlg.CheckPathExists = True

        'ダイアログを表示する
        If newDlg.ShowDialog() = DialogResult.OK Then

            'Python用データ
            For i = 3 To DataGridView1.Columns.Count - 1
                ' Column 3 opens each line without a leading tab, and the last column closes it
                ' with CRLF. For example, with only the 11 fixed columns a line runs from the
                ' level mark to the column 10 count.
                Select Case i
                    Case 3
                        Str.Append(ControlChars.Quote + DataGridView1.Columns(i).HeaderText.ToString + ControlChars.Quote)
                    Case DataGridView1.Columns.Count - 1
                        Str.Append(vbTab + ControlChars.Quote + DataGridView1.Columns(i).HeaderText.ToString + ControlChars.Quote + vbCrLf)
                    Case Else
                        Str.Append(vbTab + ControlChars.Quote + DataGridView1.Columns(i).HeaderText.ToString + ControlChars.Quote)
                End Select
            Next i
            For i = 0 To DataGridView1.Rows.Count - 1
                For j = 3 To DataGridView1.Columns.Count - 1
                    ' Empty cells are written as a single space.
                    If Convert.ToString(DataGridView1.Rows(i).Cells(j).Value) = "" Then
                        StrValue = " "
                    Else
                        StrValue = DataGridView1.Rows(i).Cells(j).Value.ToString
                    End If
                    Select Case j
                        Case 3
                            Str.Append(ControlChars.Quote + StrValue + ControlChars.Quote)
                        Case DataGridView1.Columns.Count - 1
                            Str.Append(vbTab + ControlChars.Quote + StrValue + ControlChars.Quote + vbCrLf)
                        Case Else
                            Str.Append(vbTab + ControlChars.Quote + StrValue + ControlChars.Quote)
                    End Select
                Next j
            Next i

            NewPath = newDlg.FileName
            ' Code page 932 (Shift-JIS) is used for the export, while the input files are read
            ' with Encoding.Default.
            Dim SW As New StreamWriter(NewPath, False, System.Text.Encoding.GetEncoding(932))
            SW.Write(Str.ToString)

            ' Dispose flushes and closes the writer; without it, buffered text might never reach
            ' the file.
            SW.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Changing the chart mode, the modification window, the chart checkbox or either filter list
    ''' rebuilds the whole grid.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ShowDG1()
    End Sub

    Private Sub ModifyBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ModifyBox.SelectedIndexChanged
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
    ''' Rebuilds the grid from scratch. It clears the rows and any earlier chart columns, walks the
    ''' project files with their tasks and actions, and colors each row by level and status. When
    ''' ganttcheck is ticked it then appends chart columns after column 10: one per day with
    ''' RadioButton1, or three per month with RadioButton2.
    ''' </summary>
    Private Sub ShowDG1()
        Dim ProjectDirs() As String
        Dim File As String
        Dim PNum As Integer
        Dim Names As String()
        Dim FileNum As Integer
        Dim LastNum As Integer

        Dim SDate, EDate As Date
        Dim Title As String
        Dim lins As String
        Dim DayOfWeek As Integer

        Dim STime As Integer

        Dim EndDay As Integer
        Dim StNum, DateDiv, StartNum, TodayCol, TodayCol1 As Integer

        Dim TName As String
        Dim BackColor As String
        Dim a, b, c, d As Integer

        Dim DtNow As DateTime = DateTime.Now
        Dim ts As TimeSpan
        Dim MSYear, MSMonth As Integer
        Dim SCol, ECol As Integer

        Dim ADay As String


        ProjectDir = WDir & "\project"
        ' Only files directly in the project folder become project rows; the folders with the same
        ' names are read by ShowTask.
        ProjectDirs = Directory.GetFiles(ProjectDir, "*.*", SearchOption.TopDirectoryOnly)

        DataGridView1.Rows.Clear()
        CurrentRow = 0
        ''ガントチャートの列を削除
        If DataGridView1.ColumnCount >= 11 Then
            ' Columns 0 to 10 are the fixed data columns. Removing index 11 once for each extra
            ' column drops the old chart; for example, 40 columns take 29 removals and leave 11.
            For i = 11 To DataGridView1.ColumnCount - 1
                DataGridView1.Columns.RemoveAt(11)
            Next
        End If

        'ProjectDir下のファイ・フォルダをFor eachで全部取得ループ
        For Each File In ProjectDirs
            '(が含まれない かつ .txtを含むもの
            Dim BaseName As String = Path.GetFileName(File)
            ' Project names are also skipped when they contain - or [.
            If (Not BaseName.Contains("(")) And (Not BaseName.Contains("コピー")) And (Not BaseName.Contains("-")) And (Not BaseName.Contains("[")) Then
                If File.Contains(".txt") Then

                    'プロジェクトファイル
                    Dim Lin1 As New ArrayList
                    ' This reader, unlike the ones in ShowTask and ShowAction, detects the
                    ' encoding from a byte order mark.
                    Using Sr1 As New StreamReader(File, System.Text.Encoding.Default, True)
                    Dim LinNum As Integer
                    Do While Sr1.Peek <> -1
                        Lin1.Add(Sr1.ReadLine())
                    Loop
                    LinNum = Lin1.Count - 1

                    SDate = DateTime.Parse(Lin1(4))
                    EDate = DateTime.Parse(End1.Text)
                    Title = Lin1(0)
                    Dim Status As String = Lin1(1)
                    Dim Owner As String = Lin1(2)

                    ' The name is the full path without its extension, taken after the last
                    ' backslash. For example, "C:\w\project\p12.txt" gives "p12".
                    Names = Split(Path.ChangeExtension(File, Nothing), Path.DirectorySeparatorChar)
                    ' For example, ...\project\p12.txt gives p12 as the last piece.
                    PNum = Names.Count - 1

                    If CheckBox1.Checked = True Then
                        ' The level 1 call passes only the project name.
                        FileNum = FindAttached(WDir, Names(PNum), "", "", 1, Keyword1.Text)
                    End If

                    If (Status.Contains(StatusList1.Text)) And (Owner.Contains(OwnerList1.Text)) And (DateTime.Compare(SDate, EDate) <= 0) Then
                        For i = 15 To LinNum
                            lins = Lin1(i)

                            If (lins.Contains(Keyword1.Text)) Or (Title.Contains(Keyword1.Text)) Or (FileNum > 0) Then


                                LastNum = CheckAttached(WDir, Names(PNum), "", "", 1)

                                ' In a project row column 1 is empty, column 2 repeats the name,
                                ' column 3 is 大, and the title has no indent.
                                DataGridView1.Rows.Add(Names(PNum), "", Names(PNum), "大", Lin1(0), Lin1(1), Lin1(2), Lin1(3), Lin1(4), Lin1(15), LastNum)

                                Dim DateModify As Date = System.IO.File.GetLastWriteTime(File)
                                ts = DtNow - DateModify


                                If (ModifyBox.Text = "24h") And (ts.TotalHours <= 24) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "3日") And (ts.TotalDays <= 3) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (ModifyBox.Text = "7日") And (ts.TotalDays <= 7) Then
                                    Dim r As Integer = DataGridView1.RowCount - 1
                                    DataGridView1(4, r).Style.ForeColor = Color.Red
                                End If
                                If (FileNum > 0) And (Keyword1.Text <> "") Then
                                    DataGridView1(10, CurrentRow).Style.ForeColor = Color.Red
                                End If
                                CurrentRow = CurrentRow + 1
                                Exit For
                            End If
                        Next
                    End If

                    ' PName has to be set before ShowTask, because ShowAction builds its folder
                    ' path from this field. ShowTask is called for every project file that passed
                    ' the name test, even when the project row itself was filtered out.
                    PName = Names(PNum)
                    ShowTask(PName)
                    End Using
                End If
            End If
        Next

        '適用するセルの色を取得
        '全体＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
        '＊Caution：ソートしていない状態でないと色はおかしくなる＊
        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
        Dim SDate1, EDate1 As Date
        ' arraySD and arrayED collect columns 7 and 8 of each row for the chart range. The cell
        ' strings are converted to Date implicitly, so each of these cells has to hold a date
        ' string.
        Dim arraySD(DataGridView1.RowCount - 1) As Date
        Dim arrayED(DataGridView1.RowCount - 1) As Date
        Dim TACode As String
        For j = 0 To DataGridView1.RowCount - 1
            arraySD(j) = DataGridView1(7, j).Value
            arrayED(j) = DataGridView1(8, j).Value
            TAName = Convert.ToString(DataGridView1(0, j).Value)
            TName = Convert.ToString(DataGridView1(5, j).Value)
            ' The first letter of column 0 picks the background for columns 0 to 10: one fixed
            ' color for p, one for t, and a third for every other row.
            TACode = TAName.Substring(0, 1)
            If String.Compare(TACode, "p") = 0 Then
                For b = 0 To 10
                    DataGridView1.Item(b, j).Style.BackColor = Color.FromArgb(245, 188, 169)
                Next b
            ElseIf String.Compare(TACode, "t") = 0 Then
                For b = 0 To 10
                    DataGridView1.Item(b, j).Style.BackColor = Color.FromArgb(169, 208, 245)
                Next b
            Else
                For b = 0 To 10
                    DataGridView1.Item(b, j).Style.BackColor = Color.FromArgb(129, 247, 129)
                Next b
            End If

            BackColor = Nothing
            ' TName is reused here to hold the row's status. The first status.txt entry with
            ' exactly that name gives the color; this match is exact, unlike the substring filter.
            For c = 0 To StatusList.Count - 1
                If TName = StatusList(c) Then
                    BackColor = StatusColor(c)
                    Exit For
                End If
            Next c
            ' Only these eight color names have an effect, and DarkVilet is matched as spelled.
            ' Any other name, or a status missing from status.txt, leaves the default text color.
            Select Case BackColor
                Case "Red"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Red
                Case "Orange"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Orange
                Case "Yellow"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Yellow
                Case "Lime"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Lime
                Case "Green"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Green
                Case "Blue"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Blue
                Case "DarkVilet"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.DarkViolet
                Case "Black"
                    DataGridView1.Item(5, j).Style.ForeColor = Color.Black
            End Select
        Next j

        If DataGridView1.RowCount <> 0 Then
            '各期間の最初の日付と最後の日付を取得
            SDate1 = arraySD.Min
            ' The chart range runs from the earliest start to the latest end over all rows. Min
            ' and Max need at least one row, which the RowCount test above ensures. TodayCol is
            ' the day count between them, and the daily chart gets TodayCol + 1 columns.
            EDate1 = arrayED.Max

            '取得した日付間でガントチャートに表示する日数を出す
            TodayCol = DateDiff("d", SDate1, EDate1, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
            SDate = SDate1
            EDate = DateTime.Now
            ' Header height resizing is turned off while columns are added and turned back on at
            ' the end, with a fixed height of 50.
            DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            '月とガントチャートの列を作る
            If RadioButton1.Checked = True And ganttcheck.Checked = True Then
                '列の作成
                For i = 0 To TodayCol
                    ' MSYear holds the month and MSMonth the day of this column's date. The first
                    ' column, and any column on the 1st of a month, shows month/day with the
                    ' weekday and is 45 wide; the others show only day and weekday and are 25
                    ' wide. For example, a range from the 30th of one month to the 2nd of the next
                    ' gives four columns, with month/day shown on the first and the third.
                    MSYear = SDate.Month
                    MSMonth = SDate.Day
                    DayOfWeek = SDate.DayOfWeek
                    ' The ddd format gives the abbreviated weekday name in the current culture.
                    ADay = SDate.ToString("ddd")
                    If MSMonth = 1 Or i = 0 Then
                        TName = Convert.ToString(MSYear) & "/" & Convert.ToString(MSMonth) & vbCrLf & ADay
                        STime = 45
                    Else
                        TName = Convert.ToString(MSMonth) & vbCrLf & ADay
                        STime = 25
                    End If

                    DataGridView1.Columns.Add("day", TName)
                    DataGridView1.Columns(i + 11).Width = STime
                    DataGridView1.Columns(i + 11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                    ' DayOfWeek 0 is Sunday and 6 is Saturday. Weekend columns are gray, with a
                    ' red header for Sunday and a blue header for Saturday.
                    If DayOfWeek = 0 Then
                        DataGridView1.Columns.Item(i + 11).DefaultCellStyle.BackColor = Color.LightGray
                        DataGridView1.Columns.Item(i + 11).HeaderCell.Style.ForeColor = Color.Red
                    End If
                    If DayOfWeek = 6 Then
                        DataGridView1.Columns.Item(i + 11).DefaultCellStyle.BackColor = Color.LightGray
                        DataGridView1.Columns.Item(i + 11).HeaderCell.Style.ForeColor = Color.Blue
                    End If

                    ' EDate was set to now, so today's column is shaded light yellow. This is set
                    ' after the weekend gray, so it replaces it.
                    If SDate.Date = EDate.Date Then
                        DataGridView1.Columns.Item(i + 11).DefaultCellStyle.BackColor = Color.LightYellow
                    End If

                    SDate = SDate.AddDays(1)
                Next

                For i = 0 To DataGridView1.RowCount - 1

                    TName = Convert.ToString(DataGridView1(5, i).Value)

                    SDate = DataGridView1(7, i).Value
                    EDate = DataGridView1(8, i).Value
                    ' StartNum is the row's start offset from the earliest start, and EndDay is
                    ' the number of days from the row's end to the latest end, so the bar runs
                    ' from column StartNum + 11 to TodayCol + 11 - EndDay. For example, with a
                    ' range of days 0 to 10 and a row from day 2 to day 5, StartNum is 2, EndDay
                    ' is 5, and the bar covers columns 13 to 16.
                    StartNum = DateDiff("d", SDate1, SDate, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
                    EndDay = DateDiff("d", EDate, EDate1, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)

                    BackColor = Nothing
                    For c = 0 To StatusList.Count - 1
                        If TName = StatusList(c) Then
                            BackColor = StatusColor(c)
                            Exit For
                        End If
                    Next c
                    ' Cells in the bar get the status color and an x; for Black only the color is
                    ' set. A status without a listed color draws no bar.
                    Select Case BackColor
                        Case "Red"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Red
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Orange"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Orange
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Yellow"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Yellow
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Lime"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Lime
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Green"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Green
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Blue"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Blue
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "DarkVilet"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.DarkViolet
                                DataGridView1.Item(j, i).Value = "x"
                            Next
                        Case "Black"
                            For j = StartNum + 11 To TodayCol + 11 - EndDay
                                DataGridView1.Item(j, i).Style.BackColor = Color.Black
                            Next
                    End Select
                Next

            End If
            SDate = SDate1
            EDate = DateTime.Now
            Dim yrNow As Integer = EDate.Year
            Dim mnNow As Integer = EDate.Month
            Dim dyNow As Integer = EDate.Day
            Dim DisLastDay As Integer = Math.Ceiling(TodayCol / 30)
            Dim SYear As Integer = SDate1.Year
            Dim SMonth As Integer = SDate1.Month
            Dim EYear As Integer = EDate1.Year
            Dim EMonth As Integer = EDate1.Month
            Dim Period, YearRange, MonthRange As String
            Dim DayRange As Integer
            Dim RowSYear, RowEYear, RowSMonth, RowEMonth, RowSDay, RowEDay As Integer

            ' The ten-day chart gives each month from the earliest start's month to the latest
            ' end's month three columns, 1-10, 11-20 and 21-31. Each is 50 wide, with a header of
            ' year.month over the range.
            If RadioButton2.Checked = True And ganttcheck.Checked = True Then

                StNum = 0
                ' TodayCol1 stays -1 when no column holds today.
                TodayCol1 = -1

                ' Addstr is indexed by DayRange (0, 1, 2) to label the three slots of a month.
                Dim Addstr() As String = New String() {"1-10", "11-20", "21-31"}
                '日数を求めて約0.3ヶ月分をループ
                For a = SYear To EYear
                    ' b and c are the first and last month walked in year a: from the start month
                    ' to the end month when both fall in one year; otherwise from the start month
                    ' to 12 in the first year, 1 to 12 in middle years, and 1 to the end month in
                    ' the last. For example, a range from month 11 to month 2 of the next year
                    ' walks 11, 12, 1, 2 and makes 12 columns.
                    If SYear = EYear Then
                        b = SMonth
                        c = EMonth
                    End If
                    If SYear < EYear Then
                        If a = SYear Then
                            b = SMonth
                            c = 12
                        End If
                        If a > SYear And a < EYear Then
                            b = 1
                            c = 12
                        End If
                        If a = EYear Then
                            b = 1
                            c = EMonth
                        End If
                    End If
                    For b = b To c
                        DayRange = 0
                        Do
                            ' The last slot uses 11 so that its upper bound (2 + 1) * 11 = 33
                            ' covers days 21 to 31; the first two slots end at 10 and 20.
                            If DayRange = 2 Then
                                DateDiv = 11
                            Else
                                DateDiv = 10
                            End If

                            YearRange = Convert.ToString(a)
                            MonthRange = Convert.ToString(b)
                            Period = YearRange & "." & MonthRange & vbCrLf & Addstr(DayRange)
                            STime = 50
                            DataGridView1.Columns.Add("day", Period)
                            DataGridView1.Columns(StNum + 11).Width = STime
                            DataGridView1.Columns(StNum + 11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            '今日の日付の二通目のカラムを返す
                            If a = yrNow And b = mnNow Then
                                ' The slot holding today gets a red header, and its offset is kept
                                ' in TodayCol1. For example, day 15 passes 15 > 10 and 15 <= 20,
                                ' so it falls in the second slot.
                                If dyNow > (DayRange * 10) And dyNow <= (DayRange + 1) * DateDiv Then
                                    TodayCol1 = StNum
                                    DataGridView1.Columns.Item(StNum + 11).HeaderCell.Style.ForeColor = Color.Red
                                End If
                            End If
                            StNum = StNum + 1
                            DayRange = DayRange + 1
                        Loop Until DayRange > 2
                        'Month
                    Next
                    'Year
                Next

                ' For each row the same month walk is repeated to find SCol and ECol, the slot
                ' offsets holding the row's start and end dates. The slots from SCol to ECol are
                ' then filled.
                For i = 0 To DataGridView1.RowCount - 1
                    TName = Convert.ToString(DataGridView1(5, i).Value)

                    SDate = DataGridView1(7, i).Value
                    EDate = DataGridView1(8, i).Value
                    RowSYear = SDate.Year
                    RowEYear = EDate.Year
                    RowSMonth = SDate.Month
                    RowEMonth = EDate.Month
                    RowSDay = SDate.Day
                    RowEDay = EDate.Day
                    ' StNum restarts at 0, so the slots are counted in the same order as the
                    ' header walk and line up with the columns after 10.
                    StNum = 0

                    For a = SYear To EYear
                        If SYear = EYear Then
                            b = SMonth
                            c = EMonth
                        End If
                        If SYear < EYear Then
                            If a = SYear Then
                                b = SMonth
                                c = 12
                            End If
                            If a > SYear And a < EYear Then
                                b = 1
                                c = 12
                            End If
                            If a = EYear Then
                                b = 1
                                c = EMonth
                            End If
                        End If

                        For b = b To c
                            d = 0
                            Do
                                If d = 2 Then
                                    DateDiv = 11
                                Else
                                    DateDiv = 10
                                End If
                                If a = RowSYear And b = RowSMonth Then
                                    ' For example, a row starting on day 21 of the range's first
                                    ' month gets SCol 2, and one ending on day 5 of the following
                                    ' month gets ECol 3.
                                    If RowSDay > (d * 10) And RowSDay <= (d + 1) * DateDiv Then
                                        SCol = StNum
                                    End If
                                End If

                                If a = RowEYear And b = RowEMonth Then
                                    If RowEDay > (d * 10) And RowEDay <= (d + 1) * DateDiv Then
                                        ECol = StNum
                                    End If
                                End If
                                StNum = StNum + 1
                                d = d + 1
                            Loop Until d > 2
                            'Month
                        Next
                        'Year
                    Next
                    ' Today's slot column is shaded once it is found; when no slot holds today,
                    ' TodayCol1 is -1 and nothing is shaded.
                    If TodayCol1 >= 0 Then DataGridView1.Columns.Item(TodayCol1 + 11).DefaultCellStyle.BackColor = Color.LightYellow
                    BackColor = Nothing
                    For c = 0 To StatusList.Count - 1
                        If TName = StatusList(c) Then
                            BackColor = StatusColor(c)
                            Exit For
                        End If
                    Next c

                    ' Unlike in the daily chart, Black here also writes the x.
                    Select Case BackColor
                        Case "Red"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Red
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Orange"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Orange
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Yellow"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Yellow
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Lime"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Lime
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Green"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Green
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Blue"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Blue
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "DarkVilet"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.DarkViolet
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                        Case "Black"
                            For j = SCol To ECol
                                DataGridView1.Item(j + 11, i).Style.BackColor = Color.Black
                                DataGridView1.Item(j + 11, i).Value = "x"
                            Next
                    End Select
                Next
            End If

            ' With all columns added, header resizing is turned back on and the height is fixed at
            ' 50 so the two-line headers show. Clearing the selection leaves no cell highlighted
            ' after the rebuild.
            DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            DataGridView1.ColumnHeadersHeight = 50
            DataGridView1.ClearSelection()
        End If
        ' TextBox2 shows how many rows passed the filters.
        TextBox2.Text = DataGridView1.RowCount
    End Sub
End Class
