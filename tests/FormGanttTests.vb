Imports ps_lite

Public Class FormGanttTests

    ''' <summary>
    ''' Picks the search screen's first row with 選択ToolStripMenuItem1 and returns the FormGantt view
    ''' that opens.
    ''' </summary>
    Private Shared Function OpenView() As FormGantt
        Dim Search = OpenSearch()
        PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
        Return Opened(Of FormGantt)()
    End Function

    <Fact>
    Public Sub NewTaskAndActionAreListedUnderTheProjectWithTheirIds()
        Using Data As New DataFolder()
            Dim Search = NewProject("親案件")
            PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
            Dim View = Opened(Of FormGantt)()
            ' Column 0 of the first row is the project's id, which is also the name of its file
            ' and folder under project.
            Dim Project = Column(View.DataGridView1, 0)(0)
            ' Ids carry the time down to the second, as in p_20261201_000000_, so moving to the
            ' next second keeps a new id from repeating one made in the same second.
            NextSecond()
            ' 新規TopMenu on a project row makes a task under it; on a task row it makes an action
            ' under that task.
            PickRow(View.DataGridView1, 0, View.新規TopMenu)
            SaveItem("子タスク")
            ' Searching again brings the new item into the grid.
            View.search.PerformClick()
            ' The task file sits in the project's folder as t_*.txt, and its name without the
            ' extension is the task id.
            Dim Task = Path.GetFileNameWithoutExtension(Directory.GetFiles(Path.Combine(Data.Path, "project", Project), "t_*.txt").Single())
            NextSecond()
            PickRow(View.DataGridView1, 1, View.新規TopMenu)
            SaveItem("孫アクション")
            View.search.PerformClick()
            Dim Action = Path.GetFileNameWithoutExtension(Directory.GetFiles(Path.Combine(Data.Path, "project", Project, Task), "a_*.txt").Single())
            ' Levels 大, 中 and 小 are project, task and action, listed with each parent first.
            Assert.Equal({"大", "中", "小"}, Column(View.DataGridView1, 2))
            Assert.Equal({Project, Task, Action}, Column(View.DataGridView1, 0))
            ' Column 1 is blank for the project and the task, and holds the task's id for the
            ' action.
            Assert.Equal({"", "", Task}, Column(View.DataGridView1, 1))
            ' Titles are indented by level: two spaces for a task and nine for an action, each
            ' before |-->.
            Assert.Equal({"親案件", "  |-->子タスク", "         |-->孫アクション"}, Column(View.DataGridView1, 3))
        End Using
    End Sub

    <Fact>
    Public Sub TasksAndActionsPassTheFiltersOnTheirOwnDatesAndTitles()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件", Due:=#2026-04-30#)
            Data.WriteItem("p_1/t_1", "四月の作業", Due:=#2026-04-20#)
            Data.WriteItem("p_1/t_2", "六月の作業", Due:=#2026-06-20#)
            Data.WriteItem("p_1/t_1/a_1", "四月の確認", "close", Due:=#2026-04-15#)
            Dim View = OpenView()
            ' Before any filter all four items are listed; ordering by id keeps the check apart
            ' from display order.
            Assert.Equal({"a_1", "p_1", "t_1", "t_2"}, Column(View.DataGridView1, 0).OrderBy(Function(n) n))
            ' An end of 1 May drops only t_2, due 20 June, because each child is judged on its own
            ' due date; the rest stay in parent order.
            View.End1.Value = #2026-05-01#
            View.search.PerformClick()
            Assert.Equal({"p_1", "t_1", "a_1"}, Column(View.DataGridView1, 0))
            ' The keyword 確認 matches only the action's title, and the action is listed without its
            ' task and project rows.
            View.Keyword1.Text = "確認"
            View.search.PerformClick()
            Assert.Equal({"a_1"}, Column(View.DataGridView1, 0))
            ' Matching the task's title lists the task alone, without its action.
            View.Keyword1.Text = "四月の作業"
            View.search.PerformClick()
            Assert.Equal({"t_1"}, Column(View.DataGridView1, 0))
            View.Keyword1.Text = ""
            ' Only a_1 has status close, so the status filter leaves it alone.
            View.StatusList1.Text = "close"
            View.search.PerformClick()
            Assert.Equal({"a_1"}, Column(View.DataGridView1, 0))
            ' The Delete key on a list that nothing passes does nothing.
            View.Keyword1.Text = "該当なし"
            View.search.PerformClick()
            PressDelete(View.DataGridView1)
            Assert.True(File.Exists(Path.Combine(Data.Path, "project", "p_1.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub GanttDrawsOneColumnADayOrThreeAMonth()
        Using Data As New DataFolder()
            ' The project spans 1 to 30 April, 30 days, and the task covers 11 and 12 April.
            Data.WriteItem("p_1", "案件", Start:=#2026-04-01#, Due:=#2026-04-30#)
            Data.WriteItem("p_1/t_1", "作業", "close", Start:=#2026-04-11#, Due:=#2026-04-12#)
            Dim View = OpenView()
            View.ganttcheck.Checked = True
            Dim Grid = View.DataGridView1
            ' Day view has 10 fixed columns plus one for each of the 30 days.
            Assert.Equal(10 + 30, Grid.ColumnCount)
            ' 11 April is day 11, so it falls in column 10 + 10 = 20, and 12 April in column 21.
            Assert.Equal({20, 21}, Enumerable.Range(10, 30).Where(Function(c) Grid(c, 1).Value = "x"))
            ' The closed task's bar is Green, the colour listed for close.
            Assert.Equal(Color.Green, Grid(20, 1).Style.BackColor)
            View.RadioButton2.Checked = True
            ' Month view of April alone has three columns, for days 1-10, 11-20 and 21-30.
            Assert.Equal(10 + 3, Grid.ColumnCount)
            Assert.Equal({10, 11, 12}, Enumerable.Range(10, 3).Where(Function(c) Grid(c, 0).Value = "x"))
            ' The task on the 11th and 12th falls only in the second third, column 11.
            Assert.Equal({11}, Enumerable.Range(10, 3).Where(Function(c) Grid(c, 1).Value = "x"))
        End Using
    End Sub

    <Fact>
    Public Sub ReportCountsActionsByOwnerAndStatusThenListsEachAction()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件")
            Data.WriteItem("p_1/t_1", "作業")
            ' Four actions follow: two for 山田, one for 田中, and one for the owner 外部.
            Data.WriteItem("p_1/t_1/a_1", "確認1", "open", "山田　太郎")
            Data.WriteItem("p_1/t_1/a_2", "確認2", "close", "山田　太郎")
            Data.WriteItem("p_1/t_1/a_3", "確認3", "open", "田中　花子")
            Data.WriteItem("p_1/t_1/a_4", "確認4", "open", "外部")
            Dim View = OpenView()
            Dim ReportFile As String
            ' The report is handed to the viewer once written.
            Using Opener As New Desktop()
                View.レポート作成ToolStripMenuItem.PerformClick()
                ' The report is written into the project's attachment folder as Report_*.txt.
                ReportFile = Directory.GetFiles(Path.Combine(Data.Path, "attached", "p_1"), "Report_*.txt").Single()
                Assert.Equal(ReportFile, Opener.Opened())
            End Using
            ' Every item file it read is closed again.
            Assert.Empty(OpenFiles(Data.Path))
            Dim Report = File.ReadAllLines(ReportFile)
            Assert.Equal("大分類: 案件", Report(0))
            Assert.Contains("中分類: 作業", Report)
            ' Owner rows give open, close and total, each separated by two tabs: 山田 has one open
            ' and one closed, 2 in all.
            Assert.Contains("山田　太郎" & vbTab & vbTab & "1" & vbTab & vbTab & "1" & vbTab & vbTab & "2", Report)
            Assert.Contains("田中　花子" & vbTab & vbTab & "1" & vbTab & vbTab & "0" & vbTab & vbTab & "1", Report)
            ' The total counts three actions, so 外部's action is not counted: 2 of 3 rounds to 67%
            ' and 1 of 3 to 33%.
            Assert.Contains("total" & vbTab & vbTab & vbTab & "2(67%)" & vbTab & vbTab & "1(33%)" & vbTab & vbTab & "3(100%)", Report)
            ' Every action is listed, 外部's included, in whatever order the report writes them.
            Assert.Equal({"小分類: 確認1", "小分類: 確認2", "小分類: 確認3", "小分類: 確認4"}, Report.Where(Function(l) l.StartsWith("小分類: ")).OrderBy(Function(l) l))
        End Using
    End Sub

    <Fact>
    Public Sub CopyMakesATaskWithItsActionsOrALoneAction()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件")
            Data.WriteItem("p_1/t_1", "作業")
            Data.WriteItem("p_1/t_1/a_1", "確認")
            Dim View = OpenView()
            ' A right-click copy on the action row makes a sibling action a_2* in the same task
            ' folder.
            RightClickRow(View.DataGridView1, 2, View.コピーMouseMenu)
            Dim Project = Path.Combine(Data.Path, "project", "p_1")
            Dim NewAction = Directory.GetFiles(Path.Combine(Project, "t_1"), "a_2*.txt").Single()
            Assert.Equal("確認", File.ReadAllLines(NewAction)(0))
            ' An action's attachment folder is not copied.
            Assert.Single(Directory.GetDirectories(Path.Combine(Data.Path, "attached", "p_1", "t_1")))
            NextSecond()
            ' The copy on row 0 makes project p_2*, and the copy on row 1, the task, makes t_2*
            ' with its actions.
            PickRow(View.DataGridView1, 0, View.コピーTopMenu)
            PickRow(View.DataGridView1, 1, View.コピーTopMenu)
            Dim NewTask = Directory.GetDirectories(Project, "t_2*").Single()
            ' The new task holds copies of both a_1 and the a_2 made above, hence two .txt files.
            Assert.Equal(2, Directory.GetFiles(NewTask, "*.txt").Length)
            ' A task is a .txt file beside a folder of the same name that holds its actions.
            Assert.True(File.Exists(NewTask & ".txt"))
            ' Unlike the lone action copy, copying a task also makes attachment folders for its
            ' actions.
            Assert.True(Directory.Exists(Path.Combine(Data.Path, "attached", "p_1", Path.GetFileName(NewTask), "a_1")))
            Dim NewProject = Directory.GetFiles(Path.Combine(Data.Path, "project"), "p_2*.txt").Single()
            Assert.True(Directory.Exists(Path.ChangeExtension(NewProject, Nothing)))
            ' Rows: p_1, then t_1 with a_1 and a_2, then t_2 with its two copies, giving 1 + 3 + 3
            ' = 7.
            Assert.Equal(7, View.DataGridView1.RowCount)
        End Using
    End Sub
End Class
