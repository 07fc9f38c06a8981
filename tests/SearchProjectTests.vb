Imports ps_lite

Public Class SearchProjectTests

    <Fact>
    Public Sub ListsTheProjectUnderItsFileName()
        Using Data As New DataFolder()
            Dim Search = NewProject("一覧案件")
            Dim Saved = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt").Single()
            Assert.Equal({Path.GetFileNameWithoutExtension(Saved)}, Column(Search.DataGridView1, 0))
            Assert.Equal({"一覧案件"}, Column(Search.DataGridView1, 2))
        End Using
    End Sub

    <Fact>
    Public Sub CopyMakesANewProjectWithTheSameContent()
        Using Data As New DataFolder()
            Dim Search = NewProject("複写案件")
            PickRow(Search.DataGridView1, 0, Search.コピーToolStripMenuItem1)
            Assert.Equal(2, Search.DataGridView1.RowCount)
            Dim Files = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt")
            Assert.Equal(File.ReadAllText(Files(0)), File.ReadAllText(Files(1)))
            Dim Mac = Split(GetMac(), ":")
            Assert.Single(Files, Function(f) Path.GetFileName(f).StartsWith("p_") AndAlso f.EndsWith("_" & Mac(4) & Mac(5) & ".txt") AndAlso Not f.Contains("_1_"))
        End Using
    End Sub
End Class
