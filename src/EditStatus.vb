' Lets the user edit the list of status names and their colours, stored as tab-separated lines in
' config\status.txt under the data folder whose path is read from the current user's registry.
' Loading fills a two-column grid and maps each saved colour onto one of the ColorCode names.
' Saving rewrites the whole file from the grid rows and closes the form. StatusFile is set only
' when the registry key is found at load, and Save checks for it before writing.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Data.SqlClient
Public Class EditStatus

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
    Dim StatusFile As String

    Dim MacAdd As String
    Dim MacAdd2 As String
    Dim DtNow As Date
    Dim DtNowString As String

    ''' <summary>
    ''' Order matters: index 0 is the default colour both when a row is loaded and when an unset
    ''' colour is saved.
    ''' </summary>
    Dim ColorCode() As String = New String() {"Red", "Orange", "Yellow", "Lime", "Green", "Blue", "DarkVilet", "Black"}

    Private Sub EditStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim col_c As DataGridViewComboBoxColumn
        ' The colour cell holds the colour name itself, picked from the names of ColorCode.
        col_c = DirectCast(Me.DataGridView1.Columns(1), DataGridViewComboBoxColumn)
        col_c.Items.AddRange(ColorCode)

        Dim sl_C As Integer
        Dim sl_Cv As Integer

        Dim regkey As RegistryKey
        ' Opened read-only; if the key is absent, the grid is left as designed and StatusFile
        ' stays empty.
        regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If regkey Is Nothing Then

        Else
            WDir = DirectCast(regkey.GetValue("string"), String)
            regkey.Close()

            Dim cf() As String

            DataGridView1.Rows.Clear()

            StatusFile = WDir & "\config\status.txt"

            If File.Exists(StatusFile) Then
                ' Read with the system default code page, the same encoding Save writes with.
                Dim sr_S As New System.IO.StreamReader(StatusFile, System.Text.Encoding.Default)

                While sr_S.Peek <> -1
                    ' Each line holds a name, a tab and a colour, so a line saved as
                    ' "Done<tab>Green" gives cf = {"Done", "Green"} and selects ColorCode(4).
                    cf = Split(sr_S.ReadLine, vbTab)
                    For sl_C = 0 To ColorCode.Length - 1
                        If cf(1) = ColorCode(sl_C) Then
                            sl_Cv = sl_C
                            Exit For
                        End If
                    Next

                    DataGridView1.Rows.Add(cf(0), ColorCode(sl_Cv))
                End While
                sr_S.Close()
            End If


        End If

    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        Dim Data As String
        Dim Datav2 As String

        ' Without a data folder at load there is no file to write.
        If StatusFile = "" Then
            MsgBox("データフォルダーを指定してください")
            Exit Sub
        End If

        ' Passing False overwrites the file, so rows deleted in the grid are dropped from it.
        Dim sw_S As New StreamWriter(StatusFile, False, System.Text.Encoding.Default)


        '項目数だけ繰り返し
        For i = 0 To DataGridView1.RowCount - 2 Step 1
            ' RowCount - 2 skips the blank new-entry row. An unset colour saves as Red.
            Dim StatusData As String = Convert.ToString(DataGridView1.Item(0, i).Value)
            Datav2 = Convert.ToString(DataGridView1.Item(1, i).Value)
            If Datav2 = "" Then Datav2 = ColorCode(0)
            Data = StatusData & vbTab & Datav2
            sw_S.WriteLine(Data)
        Next
        sw_S.Close()
        Me.Close()

    End Sub
End Class
