Imports ps_lite

Public Class Form8Tests

    ''' <summary>
    ''' Button3 on the main menu opens Form8, the list of every item across all projects.
    ''' </summary>
    Private Shared Function OpenAll() As Form8
        OpenMain().Button3.PerformClick()
        Return Opened(Of Form8)()
    End Function

    <Fact>
    Public Sub ListsEveryProjectTaskAndAction()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件一")
            Data.WriteItem("p_1/t_1", "作業")
            Data.WriteItem("p_1/t_1/a_1", "確認")
            Data.WriteItem("p_2", "案件二")
            ' The expected rows give id, parent, project, level and indented title; a task's title
            ' is indented by two spaces and an action's by nine before |-->.
            Assert.Equal({"a_1,t_1,p_1,小,         |-->確認", "p_1,,p_1,大,案件一", "p_2,,p_2,大,案件二", "t_1,p_1,p_1,中,  |-->作業"}, SortedRows(OpenAll().DataGridView1, 5))
        End Using
    End Sub

    <Fact>
    Public Sub AttachmentNamesAndRecentChangesAreMarked()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "今日の案件")
            ' p_2's file is dated two days back, so only p_1 counts as changed under the first
            ' ModifyBox choice, and both do under index 1.
            File.SetLastWriteTime(Data.WriteItem("p_2", "先週の案件"), Date.Now.AddDays(-2))
            File.WriteAllText(Path.Combine(Data.Path, "attached", "p_2", "仕様書.txt"), "")
            Dim All = OpenAll()
            Dim Red = Function() All.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Cells(4).Style.ForeColor = Color.Red).Select(Function(r) r.Cells(0).Value).OrderBy(Function(n) n).ToArray()
            Assert.Equal({"p_1"}, Red())
            All.ModifyBox.SelectedIndex = 1
            Assert.Equal({"p_1", "p_2"}, Red())
            All.Keyword1.Text = "仕様書"
            All.RefreshButton.PerformClick()
            ' With CheckBox1 off, the keyword (an attachment's name) matches no row, so TextBox2
            ' reads 0.
            Assert.Equal("0", All.TextBox2.Text)
            PressDelete(All.DataGridView1)
            All.CheckBox1.Checked = True
            All.RefreshButton.PerformClick()
            Assert.Equal({"p_2"}, Column(All.DataGridView1, 0))
            ' The row found through its attachment name has column 10 in red.
            Assert.Equal(Color.Red, All.DataGridView1(10, 0).Style.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub GanttMarksTheBarsAndToday()
        Using Data As New DataFolder()
            Dim Start = Date.Today.AddDays(-40)
            Data.WriteItem("p_1", "案件", Start:=Start, Due:=Date.Today.AddDays(40))
            Dim All = OpenAll()
            All.ganttcheck.Checked = True
            Dim Grid = All.DataGridView1
            ' Day view has 11 fixed columns, then one per day from 40 days back to 40 ahead, which
            ' is 81 days counting both ends.
            Assert.Equal(11 + 81, Grid.ColumnCount)
            Assert.True(Enumerable.Range(11, 81).All(Function(c) Grid(c, 0).Value = "x"))
            ' Column 11 + 40 is today, shaded light yellow.
            Assert.Equal(Color.LightYellow, Grid.Columns(11 + 40).DefaultCellStyle.BackColor)
            All.RadioButton2.Checked = True
            ' Month view has three columns a month, for days 1-10, 11-20 and the rest, and (Day -
            ' 1) \ 10 capped at 2 picks one; a start of 5 Jan and today 15 Mar give 11 + 2*3 + 1 =
            ' 18.
            Dim Today = 11 + ((Date.Today.Year - Start.Year) * 12 + Date.Today.Month - Start.Month) * 3 + Math.Min((Date.Today.Day - 1) \ 10, 2)
            Assert.Equal(Color.Red, Grid.Columns(Today).HeaderCell.Style.ForeColor)
            Assert.Equal(Color.LightYellow, Grid.Columns(Today).DefaultCellStyle.BackColor)
        End Using
    End Sub
End Class
