Imports ps_lite

Public Class TrashTests

    <Fact>
    Public Sub TrashListsItemsByLevelThenRestoresAndDeletesThem()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件")
            Data.WriteItem("p_1/t_1", "作業")
            Data.WriteItem("p_1/t_1/a_1", "確認")
            MoveProject(Data.Path, "p_1", "t_1", "a_1", 3)
            MoveProject(Data.Path, "p_1", "t_1", "", 2)
            MoveProject(Data.Path, "p_1", "", "", 1)
            Dim Project = Path.Combine(Data.Path, "project", "p_1")
            Assert.True(File.Exists(Path.Combine(Project, "t_1", "a_1.bak")))
            OpenMain().Button1.PerformClick()
            Dim Trash = Opened(Of Form10)()
            Dim Grid = Trash.DataGridView1
            Assert.Equal({"a_1,t_1,p_1,A,確認", "p_1,,p_1,P,案件", "t_1,p_1,p_1,T,作業"}, SortedRows(Grid, 5))
            Assert.Equal("3", Trash.TextBox2.Text)

            Dim RowOf = Function(Id As String) Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value = Id).Index
            PickRow(Grid, RowOf("a_1"), Trash.RecoverRightMouse)
            Assert.True(File.Exists(Path.Combine(Project, "t_1", "a_1.txt")))
            Using Answers As New Modal(DialogResult.Yes)
                PickRow(Grid, RowOf("t_1"), Trash.削除ToolStripMenuItem)
            End Using
            Assert.False(Directory.Exists(Path.Combine(Project, "t_1")))
            Assert.False(File.Exists(Path.Combine(Project, "t_1.bak")))
            Assert.False(Directory.Exists(Path.Combine(Data.Path, "attached", "p_1", "t_1")))
            Assert.Equal({"p_1,,p_1,P,案件"}, SortedRows(Grid, 5))
            Using Answers As New Modal(DialogResult.Yes)
                Trash.CloseProject.PerformClick()
            End Using
            Assert.Equal(0, Grid.RowCount)
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Data.Path, "project")))
            Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(Data.Path, "attached")))
        End Using
    End Sub
End Class
