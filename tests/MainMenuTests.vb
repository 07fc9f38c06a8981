Public Class MainMenuTests

    <Fact>
    Public Sub StartShowsTheRegisteredDataFolder()
        Using Data As New DataFolder()
            Dim Main = OpenMain()
            Assert.Equal(Data.Path, Main.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DataFolderCreatesTheLayoutInANewFolder()
        Using Data As New DataFolder()
            Dim NewFolder = Data.Path & "_new"
            Directory.CreateDirectory(NewFolder)
            DataFolder.WriteKey("WDir", NewFolder)
            Dim Main = OpenMain()
            Using Answers As New Modal(DialogResult.OK, DialogResult.Yes)
                Main.DataFolder.PerformClick()
                Assert.Equal(2, Answers.Texts.Count)
            End Using
            Assert.Equal(NewFolder, Main.TextBox1.Text)
            Assert.Equal({"open" & vbTab & "Red", "close" & vbTab & "Green"}, File.ReadAllLines(Path.Combine(NewFolder, "config", "status.txt")))
            Assert.True(Directory.Exists(Path.Combine(NewFolder, "attached")))
            Directory.Delete(NewFolder, True)
        End Using
    End Sub
End Class
