Public Class MainMenuTests

    <Fact>
    Public Sub StartShowsTheRegisteredDataFolder()
        Using Data As New DataFolder()
            Dim Main = ps_lite.My.MyProject.Forms.MainMenu
            Main.Show()
            Assert.Equal(Data.Path, Main.TextBox1.Text)
        End Using
    End Sub
End Class
