' Lets the user edit the list of owner names, kept one per line in config\owner.txt under the data
' folder read from the current user's registry. Loading fills a one-column grid from the file.
' Saving overwrites the file with the grid rows and closes the form. OwnerFile is set only when
' the registry key is found, and Save checks for it before writing.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Data.SqlClient
Public Class FormEditOwner

    Dim WDir As String
    Dim ProjectDir As String
    Dim FullFileName As String
    Dim PName As String
    Dim TName As String
    Dim AName As String
    Dim TAName As String


    Dim StatusList As New ArrayList
    Dim StatusColor As New ArrayList
    Dim OwnerList As New ArrayList
    Dim OwnerFile As String

    Dim MacAdd As String
    Dim MacAdd2 As String
    Dim DtNow As Date
    Dim DtNowString As String

    Private Sub EditOwner_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim regkey As RegistryKey
        regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If regkey Is Nothing Then

        Else
            WDir = DirectCast(regkey.GetValue("string"), String)
            regkey.Close()

            Dim cf() As String

            DataGridView1.Rows.Clear()

            OwnerFile = WDir & "\config\owner.txt"

            If File.Exists(OwnerFile) Then
                Dim sr_O As New System.IO.StreamReader(OwnerFile, System.Text.Encoding.Default)

                While sr_O.Peek <> -1
                    ' Only the text before the first tab is kept, so any further tab-separated
                    ' fields are lost the next time the file is saved.
                    cf = Split(sr_O.ReadLine, vbTab)
                    DataGridView1.Rows.Add(cf(0))
                End While
                sr_O.Close()
            End If


        End If

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        Dim Data As String

        ' Without a data folder at load there is no file to write.
        If OwnerFile = "" Then
            MsgBox("データフォルダーを指定してください")
            Exit Sub
        End If

        Dim sw_O As New StreamWriter(OwnerFile, False, System.Text.Encoding.Default)


        '項目数だけ繰り返し
        For i = 0 To DataGridView1.RowCount - 2 Step 1
            Data = Convert.ToString(DataGridView1.Item(0, i).Value)
            sw_O.WriteLine(Data)
        Next
        sw_O.Close()
        Me.Close()

    End Sub
End Class
