Imports ps_lite

Public Class FormGanttTests

    <Fact>
    Public Sub ANewTaskIsListedAsAMiddleRowWithItsOwnId()
        Using Data As New DataFolder()
            Dim Search = NewProject("親案件")
            PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
            Dim View = Opened(Of FormGantt)()
            NextSecond()
            PickRow(View.DataGridView1, 0, View.新規TopMenu)
            SaveItem("子タスク")
            View.search.PerformClick()
            Dim Task = Directory.GetFiles(Path.Combine(Data.Path, "project", Column(View.DataGridView1, 0)(0)), "t_*.txt").Single()
            Assert.Equal({"大", "中"}, Column(View.DataGridView1, 2))
            Assert.Equal(Path.GetFileNameWithoutExtension(Task), Column(View.DataGridView1, 0)(1))
            Assert.Equal("  |-->子タスク", Column(View.DataGridView1, 3)(1))
        End Using
    End Sub
End Class
