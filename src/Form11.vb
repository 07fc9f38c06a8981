Imports Microsoft.Win32
''' <summary>
''' Stores the licence number under HKCU\Software\ps_lite\Serial. MainMenu checks it at the next
''' start, and CreateProject reads it when it opens.
''' </summary>
Public Class Form11

    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\Serial", False)
        If Not regkey Is Nothing Then
            TextBox1.Text = regkey.GetValue("string")
            regkey.Close()
        End If
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        Dim regkey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ps_lite\Serial")
        regkey.SetValue("string", TextBox1.Text)
        regkey.Close()
        Me.Close()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
End Class
