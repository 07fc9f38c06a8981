''' <summary>
''' Version information: the product name and the program's assembly version.
''' </summary>
Public Class help

    Private Sub help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
