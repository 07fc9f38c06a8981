' Stand-in for the Windows shell, the host that opens a mailto: link, a folder or a file with the
' program registered for it when CreateProject and FormGantt call Process.Start. Mono's own shell
' execute finds xdg-open and then runs nothing, so pslite.vbproj compiles this file where the OS is
' not Windows, and those calls bind to this class before System.Diagnostics.Process. It hands the
' target to xdg-open, which opens it with the desktop's program for it.

Public Class Process

    Public Shared Sub Start(FileName As String)
        ' The program joins its paths with "\", which only Mono's own file calls map.
        If IO.File.Exists(FileName) OrElse IO.Directory.Exists(FileName) Then
            FileName = FileName.Replace("\", "/")
        End If
        ' Mono splits the argument string as a shell does, and inside single quotes nothing but the
        ' closing quote is special.
        Dim Info As New System.Diagnostics.ProcessStartInfo("xdg-open", "'" & FileName.Replace("'", "'\''") & "'")
        Info.UseShellExecute = False
        System.Diagnostics.Process.Start(Info)
    End Sub
End Class
