Imports Microsoft.Win32

''' <summary>
''' A data folder of its own for each test, registered as the program's WDir, with the registry
''' put back as the test found it.
''' </summary>
Public Class DataFolder
    Implements IDisposable

    Private Shared Count As Integer
    Private ReadOnly SavedWDir As Object
    Private ReadOnly SavedSerial As Object
    Public ReadOnly Path As String

    Public Sub New(Optional Serial As String = Nothing, Optional Suffix As String = "")
        SavedWDir = ReadKey("WDir")
        SavedSerial = ReadKey("Serial")
        Count += 1
        ' The program filters and splits item file names on ".", "-", "(" and "[", which a Suffix
        ' may put in the folder's own name.
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "pslitetest_" & Diagnostics.Process.GetCurrentProcess().Id & "_" & Count & Suffix)
        For Each Folder In {"config", "project", "attached"}
            Directory.CreateDirectory(IO.Path.Combine(Path, Folder))
        Next
        File.WriteAllLines(IO.Path.Combine(Path, "config", "status.txt"), {"open" & vbTab & "Red", "close" & vbTab & "Green"})
        File.WriteAllLines(IO.Path.Combine(Path, "config", "owner.txt"), {"山田　太郎", "田中　花子"})
        WriteKey("WDir", Path)
        WriteKey("Serial", Serial)
    End Sub

    ''' <summary>
    ''' Writes an item file in the layout CreateProject saves, under project\. Name is the path
    ''' below project\ without .txt, with "/" between levels. Like CreateProject, it makes the
    ''' item's attachment folder, and its own folder for a project or task.
    ''' </summary>
    Public Function WriteItem(Name As String, Title As String, Optional Status As String = "open", Optional Owner As String = "山田　太郎",
                              Optional Start As Date = #2026-04-01#, Optional Due As Date = #2026-04-10#, Optional Detail As String = "detail") As String
        Dim Item = IO.Path.Combine(Path, "project", Name)
        If Not IO.Path.GetFileName(Name).StartsWith("a_") Then Directory.CreateDirectory(Item)
        Directory.CreateDirectory(IO.Path.Combine(Path, "attached", Name))
        Dim Lines As New List(Of String) From {Title, Status, Owner, Start.ToLongDateString(), Due.ToLongDateString()}
        Lines.AddRange(Enumerable.Range(1, 10).Select(Function(i) "free" & i))
        Lines.Add(Detail)
        File.WriteAllLines(Item & ".txt", Lines)
        Return Item & ".txt"
    End Function

    Private Shared Function ReadKey(Name As String) As Object
        Using Key = Registry.CurrentUser.OpenSubKey("Software\ps_lite\" & Name)
            Return If(Key Is Nothing, Nothing, Key.GetValue("string"))
        End Using
    End Function

    Public Shared Sub WriteKey(Name As String, Value As Object)
        If Value Is Nothing Then
            Registry.CurrentUser.DeleteSubKeyTree("Software\ps_lite\" & Name, False)
        Else
            Using Key = Registry.CurrentUser.CreateSubKey("Software\ps_lite\" & Name)
                Key.SetValue("string", Value)
            End Using
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        WriteKey("WDir", SavedWDir)
        WriteKey("Serial", SavedSerial)
        For Each Form In Application.OpenForms.Cast(Of Form)().ToList()
            Form.Close()
        Next
        Directory.Delete(Path, True)
    End Sub
End Class

''' <summary>
''' The user's bookmark folder, AppData\ps_lite, taken away as on a first run, then put back as the
''' test found it.
''' </summary>
Public Class BookmarkFile
    Implements IDisposable

    Private ReadOnly Folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ps_lite")
    Public ReadOnly Path As String = IO.Path.Combine(Folder, "bookmark.ini")
    Private ReadOnly Existed As Boolean = Directory.Exists(Folder)
    Private ReadOnly Saved As Byte()

    Public Sub New()
        If File.Exists(Path) Then
            Saved = File.ReadAllBytes(Path)
            File.Delete(Path)
        End If
        If Existed Then Directory.Delete(Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(Path) Then File.Delete(Path)
        If Existed Then Directory.CreateDirectory(Folder) Else If Directory.Exists(Folder) Then Directory.Delete(Folder)
        If Saved IsNot Nothing Then File.WriteAllBytes(Path, Saved)
    End Sub
End Class

''' <summary>
''' An xdg-open first on the PATH that keeps the target it is handed, in place of the desktop's.
''' The PATH is put back as the test found it.
''' </summary>
Public Class Desktop
    Implements IDisposable

    Private ReadOnly SavedPath As String = Environment.GetEnvironmentVariable("PATH")
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pslitedesktop_" & Diagnostics.Process.GetCurrentProcess().Id)

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Dim Script = IO.Path.Combine(Folder, "xdg-open")
        File.WriteAllText(Script, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > ""$0.part"" && mv ""$0.part"" ""$0.target""" & vbLf)
        Diagnostics.Process.Start(New ProcessStartInfo("chmod", "+x " & Script) With {.UseShellExecute = False}).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Folder & IO.Path.PathSeparator & SavedPath)
    End Sub

    ''' <summary>
    ''' The target that xdg-open was handed, once it has written it.
    ''' </summary>
    Public Function Opened() As String
        Dim Target = IO.Path.Combine(Folder, "xdg-open.target")
        For Wait = 1 To 50
            If File.Exists(Target) Then Return File.ReadAllText(Target)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", SavedPath)
        Directory.Delete(Folder, True)
    End Sub
End Class
