Imports ps_lite

Public Class MainMenuTests

    <Fact>
    Public Sub StartShowsTheRegisteredDataFolder()
        Using Data As New DataFolder()
            Dim Main = OpenMain()
            ' TextBox1 shows the folder that DataFolder registered under WDir.
            Assert.Equal(Data.Path, Main.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ItemsOfAFolderWithADotDashOrBracketInItsPathAreKeptListedAndReported()
        ' The suffix puts a dot, a dash, a space and brackets into the data folder's path.
        Using Data As New DataFolder(Serial:="3E6", Suffix:="_my-data (v1.2)")
            Data.WriteItem("p_1", "案件")
            Data.WriteItem("p_1/t_1", "作業")
            Data.WriteItem("p_1/t_1/a_1", "確認")
            ' The start, with a licence number stored, clears half-made copies by their file names.
            Dim Search = OpenSearch()
            ' Only p_1 is listed, so the start left the three items under this path in place.
            Assert.Equal({"p_1"}, Column(Search.DataGridView1, 0))
            PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
            Dim View = Opened(Of FormGantt)()
            Assert.Equal({"p_1", "t_1", "a_1"}, Column(View.DataGridView1, 0))
            Using Opener As New Desktop()
                View.レポート作成ToolStripMenuItem.PerformClick()
                Assert.Contains("小分類: 確認", File.ReadAllLines(Opener.Opened()))
            End Using
            OpenMain().Button3.PerformClick()
            Assert.Equal({"a_1", "p_1", "t_1"}, Column(Opened(Of Form8)().DataGridView1, 0).OrderBy(Function(n) n))
            MoveProject(Data.Path, "p_1", "t_1", "a_1", 3)
            OpenMain().Button1.PerformClick()
            ' Form10, opened by Button1, lists the action with its task and project after
            ' MoveProject.
            Assert.Equal({"a_1,t_1,p_1"}, SortedRows(Opened(Of Form10)().DataGridView1, 3))
        End Using
    End Sub

    <Fact>
    Public Sub DataFolderCreatesTheLayoutInANewFolder()
        Using Data As New DataFolder()
            Dim NewFolder = Data.Path & "_new"
            Directory.CreateDirectory(NewFolder)
            ' WDir points at an empty folder, so choosing it must lay out config and attached
            ' inside it.
            DataFolder.WriteKey("WDir", NewFolder)
            Dim Main = OpenMain()
            ' The two dialogs are answered in turn: OK for the folder choice, then Yes for the
            ' question that follows.
            Using Answers As New Modal(DialogResult.OK, DialogResult.Yes)
                Main.DataFolder.PerformClick()
                Assert.Equal(2, Answers.Texts.Count)
            End Using
            Assert.Equal(NewFolder, Main.TextBox1.Text)
            ' A new layout starts with two statuses, open in Red and close in Green.
            Assert.Equal({"open" & vbTab & "Red", "close" & vbTab & "Green"}, File.ReadAllLines(Path.Combine(NewFolder, "config", "status.txt")))
            Assert.True(Directory.Exists(Path.Combine(NewFolder, "attached")))
            Directory.Delete(NewFolder, True)
        End Using
    End Sub
End Class
