Imports ps_lite

Public Class TrashTests

    <Fact>
    Public Sub TrashListsItemsByLevelThenRestoresAndDeletesThem()
        Using Data As New DataFolder()
            ' WriteItem makes its own folder for p_1 and t_1 but not for a_1, so a_1.txt lies
            ' inside the folder of t_1.
            Data.WriteItem("p_1", "案件")
            Data.WriteItem("p_1/t_1", "作業", "close")
            Data.WriteItem("p_1/t_1/a_1", "確認")
            Data.WriteItem("p_2", "別案件")
            MoveProject(Data.Path, "p_1", "t_1", "a_1", 3)
            MoveProject(Data.Path, "p_1", "t_1", "", 2)
            MoveProject(Data.Path, "p_2", "", "", 1)
            ' The project goes to the trash from 全検索, whole.
            OpenMain().Button3.PerformClick()
            Dim All = Opened(Of Form8)()
            Using Answers As New Modal(DialogResult.Yes)
                PickRow(All.DataGridView1, Column(All.DataGridView1, 0).IndexOf("p_1"), All.削除ToolStripMenuItem)
            End Using
            Dim Project = Path.Combine(Data.Path, "project", "p_1")
            ' Deleting the project as a whole renames its .txt and its descendants' .txt to .bak,
            ' but it keeps their attachment folders.
            Assert.True(File.Exists(Project & ".bak"))
            Assert.True(File.Exists(Path.Combine(Project, "t_1", "a_1.bak")))
            Assert.True(Directory.Exists(Path.Combine(Data.Path, "attached", "p_1", "t_1", "a_1")))
            OpenMain().Button1.PerformClick()
            Dim Trash = Opened(Of Form10)()
            Dim Grid = Trash.DataGridView1
            ' The rows are sorted as text because the grid follows file-system order; each row
            ' reads id, parent, project, level letter, title.
            Assert.Equal({"a_1,t_1,p_1,A,確認", "p_1,,p_1,P,案件", "p_2,,p_2,P,別案件", "t_1,p_1,p_1,T,作業"}, SortedRows(Grid, 5))
            Assert.Equal("4", Trash.TextBox2.Text)

            ' Single requires the id in column 0 to occur in only one row.
            Dim RowOf = Function(Id As String) Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value = Id).Index
            ' Each status text takes the colour status.txt gives it.
            Assert.Equal({Color.Red, Color.Green}, {Grid(5, RowOf("p_1")).Style.ForeColor, Grid(5, RowOf("t_1")).Style.ForeColor})
            ' Recovering renames .bak back to .txt, and it works for a project and for an action
            ' alone.
            RightClickRow(Grid, RowOf("p_1"), Trash.RecoverRightMouse)
            Assert.True(File.Exists(Project & ".txt"))
            RightClickRow(Grid, RowOf("a_1"), Trash.RecoverRightMouse)
            Assert.True(File.Exists(Path.Combine(Project, "t_1", "a_1.txt")))
            Using Answers As New Modal(DialogResult.Yes)
                ' Deleting t_1 takes its folder with a_1 inside, its .bak and its attachment
                ' folder, leaving only p_2 in the trash.
                RightClickRow(Grid, RowOf("t_1"), Trash.削除ToolStripMenuItem)
            End Using
            Assert.False(Directory.Exists(Path.Combine(Project, "t_1")))
            Assert.False(File.Exists(Path.Combine(Project, "t_1.bak")))
            Assert.False(Directory.Exists(Path.Combine(Data.Path, "attached", "p_1", "t_1")))
            Assert.Equal({"p_2,,p_2,P,別案件"}, SortedRows(Grid, 5))
            Using Answers As New Modal(DialogResult.Yes)
                Trash.EmptyTrashButton.PerformClick()
            End Using
            Assert.Equal("0", Trash.TextBox2.Text)
            Using Answers As New Modal(DialogResult.Yes)
                PressDelete(Grid)
                ' An empty trash must show no dialog on Delete.
                Assert.Empty(Answers.Texts)
            End Using
            ' Only the recovered p_1 remains, and p_2 is gone from project and attached alike.
            Assert.Equal({"p_1", "p_1.txt"}, Directory.GetFileSystemEntries(Path.Combine(Data.Path, "project")).Select(Function(e) Path.GetFileName(e)).OrderBy(Function(n) n))
            Assert.Equal({"p_1"}, Directory.GetFileSystemEntries(Path.Combine(Data.Path, "attached")).Select(Function(e) Path.GetFileName(e)))
        End Using
    End Sub
End Class
