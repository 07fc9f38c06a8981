Imports ps_lite

Public Class CreateProjectTests

    <Fact>
    Public Sub SavingANewProjectWritesItsFileNamedWithTheMacPart()
        Using Data As New DataFolder()
            NewProject("新規案件", Status:="close", Owner:="田中　花子")
            Dim Saved = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt").Single()
            Dim Mac = Split(GetMac(), ":")
            ' No licence number is stored, so the serial part is 1.
            Assert.EndsWith("_1_" & Mac(4) & Mac(5) & ".txt", Saved)
            Dim Lines = File.ReadAllLines(Saved)
            Assert.Equal({"新規案件", "close", "田中　花子", #2026-12-01#.ToLongDateString(), #2026-12-10#.ToLongDateString()}, Lines.Take(5))
            Assert.Equal({"free1", "free10", "detail"}, {Lines(5), Lines(14), Lines(15)})
            Dim Name = Path.GetFileNameWithoutExtension(Saved)
            Assert.True(Directory.Exists(Path.Combine(Data.Path, "attached", Name)))
        End Using
    End Sub
End Class
