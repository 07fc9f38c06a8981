Imports Microsoft.Win32
''' <summary>
''' Shows a project's change log, WDir\project\PName\PName.log, which CreateProject appends to.
''' </summary>
Public Class logform

    Public Sub New(ByVal PName1 As String)
        InitializeComponent()
        Dim regkey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not regkey Is Nothing Then
            Dim WDir As String = regkey.GetValue("string")
            regkey.Close()
            TextBox1.Text = ReadLog(WDir & "\project\" & PName1 & "\" & PName1 & ".log")
        End If
    End Sub
End Class
