Imports System.IO
Imports System.Text
''' <summary>
''' Edits the bookmark list in AppData\ps_lite\bookmark.ini, one data folder per line, as
''' MainMenu's ブックマーク menu appends and reads it.
''' </summary>
Public Class Form9

    Dim UDir As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ps_lite"
    Dim BookFile As String = UDir & "\bookmark.ini"

    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Clear()
        If File.Exists(BookFile) Then
            Dim sr As New StreamReader(BookFile, Encoding.Default)
            While sr.Peek <> -1
                DataGridView1.Rows.Add(sr.ReadLine())
            End While
            sr.Close()
        End If
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        If Not Directory.Exists(UDir) Then
            Directory.CreateDirectory(UDir)
        End If
        Dim sw As New StreamWriter(BookFile, False, Encoding.Default)
        ' RowCount - 2 skips the grid's blank new-entry row.
        For i = 0 To DataGridView1.RowCount - 2
            sw.WriteLine(Convert.ToString(DataGridView1.Item(0, i).Value))
        Next
        sw.Close()
        Me.Close()
    End Sub
End Class
