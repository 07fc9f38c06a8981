' Runs the main window of a tool that keeps its data folder path and a hex license serial under
' HKCU\Software\ps_lite. On load it reads both registry values and checks the serial's checksum.
' It also prepares a bookmark file under the user's AppData folder and scans the data folder's
' project files for this serial paired with a different PC id, setting LicenseFlag to block two
' buttons. The data-folder button picks or creates a data folder and stores it in the registry.
' The bookmark menu lists paths from bookmark.ini and writes the chosen one back to the registry
' as the data folder.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Public Class MainMenu

    ''' <summary>
    ''' Data folder path, read from the WDir registry key's "string" value and mirrored in TextBox1.
    ''' </summary>
    Private WDir As String
    ''' <summary>
    ''' Registry handle shared by several handlers; each one opens, reads or writes, and closes it
    ''' before the next use.
    ''' </summary>
    Private regkey As RegistryKey
    Private UDir As String
    Private BookFile As String
    ''' <summary>
    ''' Lines of bookmark.ini in file order; entry i matches bookmark drop-down item i + 3, because
    ''' the first three drop-down items are fixed.
    ''' </summary>
    Private BookArray As New ArrayList
    Private ProjectDir As String
    Private SerialHex As String
    Private SerialDec As Long
    ''' <summary>
    ''' Last two colon-separated groups of the GetMac result joined together, used as this PC's id
    ''' in project file names.
    ''' </summary>
    Private Mac4 As String
    ''' <summary>
    ''' 0 by default; the load scan sets it to 1 when this serial is found with another PC's id,
    ''' after which Button2 and Button3 refuse to open their forms.
    ''' </summary>
    Private LicenseFlag As Integer

    Private Sub form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LicenseFlag = 0
        'Datafolder reg load
        regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        ' The rest of the load runs only when both the WDir and Serial registry keys exist.
        ' The bookmark menu sets UDir and BookFile itself, so it works without them.
        If Not regkey Is Nothing Then
            WDir = regkey.GetValue("string")
            TextBox1.Text = WDir
            regkey.Close()
            'serial reg load
            regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\Serial", False)
            If Not regkey Is Nothing Then
                SerialHex = regkey.GetValue("string")
                Dim mac As String = GetMac()

                ' Indexes 4 and 5 need at least six colon-separated groups from GetMac; with
                ' fewer, this line throws and the rest of the load does not run.
                Dim strWork() As String = Split(GetMac(), ":")
                Mac4 = strWork(4) & strWork(5)
                mac = strWork(4) & strWork(5)

                Dim macadd As String = SerialHex & "-" & mac

                regkey.Close()
                Dim mods As Integer
                Try
                    ' Example: "3E5" is 997, and 997 Mod 997 = 0, so it is shown as serial/PC id.
                    ' Non-hex text throws and is caught, leaving TextBox2 untouched. Eight digits
                    ' with the top bit set parse as a negative number, which the > 0 test rejects.
                    SerialDec = Convert.ToInt32(SerialHex, 16)
                    mods = SerialDec Mod 997
                    If SerialDec > 0 And mods = 0 Then
                        TextBox2.Text = SerialHex & "/" & Mac4
                    Else
                        TextBox2.Text = "ライセンス番号未入力"
                    End If
                Catch ex As Exception

                End Try
                ' Creates the per-user folder and an empty bookmark.ini so the bookmark menu
                ' always has a file to read and append to.
                UDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ps_lite"
                BookFile = UDir & "\bookmark.ini"
                If Not Directory.Exists(UDir) Then
                    Directory.CreateDirectory(UDir)
                End If
                If Not File.Exists(BookFile) Then
                    BookFile = UDir & "\bookmark.ini"
                    Dim st As New StreamWriter(BookFile, False, Encoding.Default)
                    st.Close()
                End If
                'License check
                If WDir <> "" And Directory.Exists(WDir) Then
                    ProjectDir = WDir & "\project"

                    Dim files = Directory.GetFiles(ProjectDir, "*.*", SearchOption.AllDirectories)
                    For Each filename In files
                        'コピー　or ( の文字が入ったファイルは削除
                        'コピー途中のデータのため
                        Dim BaseName As String = Path.GetFileName(filename)
                        ' Files whose names contain any of these four markers are removed before
                        ' their name is parsed.
                        If BaseName.Contains("(") Or BaseName.Contains("コピー") Or BaseName.Contains("-") Or BaseName.Contains("[") Then
                            File.Delete(filename)
                        End If
                        Dim aa() As String
                        Dim bb() As String
                        ' The base name is the text before the first dot of the full path, cut to
                        ' its last path segment and then split on underscores.
                        aa = Split(filename, ".")
                        Dim projectnumber() As String = Split(aa(0), Path.DirectorySeparatorChar)
                        bb = Split(projectnumber(projectnumber.Count - 1), "_")

                        ' Only names with exactly five underscore parts are checked; e.g.
                        ' "A_B_C_3E5_a1b2.txt" gives serial "3E5" and PC id "a1b2", which sets the
                        ' flag when SerialHex is "3E5" and Mac4 is not "a1b2".
                        If bb.Count = 5 AndAlso bb(bb.Count - 2) <> "" Then
                            If bb(bb.Count - 2) = SerialHex And bb(bb.Count - 1) <> Mac4 Then
                                Dim abc = "ライセンス番号:" & SerialHex & " が違うPCID:" & bb(bb.Count - 1) & "で見つかりました。" & vbCrLf &
                                    "PCごとに別のライセンス番号が必要です"
                                MsgBox(abc)
                                LicenseFlag = 1
                                ' The scan stops at the first conflicting file, so the message
                                ' appears once.
                                Exit Sub
                            End If
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opened without the LicenseFlag check, so it stays usable after a conflict.
    ''' </summary>
    Private Sub Config_Click(sender As Object, e As EventArgs) Handles Config.Click
        ConfigMenu.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same gate as in Button3: a serial conflict found at load blocks opening SearchProject.
        If LicenseFlag = 1 Then
            Dim abc = "ライセンス番号がほかのPCで使われています。"
            MsgBox(abc)
            Exit Sub
        End If
        SearchProject.Show()
    End Sub

    Private Sub DataFolder_Click(sender As Object, e As EventArgs) Handles DataFolder.Click

        Dim Datafolderbroser As New FolderBrowserDialog
        Dim regkey As RegistryKey
        'Datafolder reg load
        regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        ' Reloads WDir so the dialog starts at the stored folder, or at the desktop when none is
        ' stored.
        If regkey Is Nothing Then
            WDir = ""
        Else
            WDir = regkey.GetValue("string")
            regkey.Close()
            TextBox1.Text = WDir
        End If


        Datafolderbroser.Description = "フォルダを指定してください。"
        If WDir = "" Then
            Datafolderbroser.RootFolder = Environment.SpecialFolder.Desktop
        Else
            Datafolderbroser.SelectedPath = WDir
        End If
        Datafolderbroser.ShowNewFolderButton = True
        If Datafolderbroser.ShowDialog(Me) = DialogResult.OK Then
            Dim ans As DialogResult
            ' A folder that already has a config subfolder is saved without prompting; otherwise
            ' the user must confirm creation, and answering No leaves the registry unchanged.
            If Not Directory.Exists(Datafolderbroser.SelectedPath & "\config") Then
                If Datafolderbroser.SelectedPath <> "" Then
                    ans = MessageBox.Show("データが存在しません。新規作成しますか？",
                                       "確認",
                                       MessageBoxButtons.YesNo,
                                       MessageBoxIcon.Warning,
                                       MessageBoxDefaultButton.Button2)

                    Select Case ans
                        Case System.Windows.Forms.DialogResult.Yes
                            '「はい」が選択された時
                        Case System.Windows.Forms.DialogResult.No
                            '「いいえ」が選択された時
                            Exit Sub
                    End Select

                    ' When creation fails, the error is shown and the chosen path is not saved.
                    Try
                        'Datafolder data create
                        Directory.CreateDirectory(Datafolderbroser.SelectedPath & "\config")
                        Directory.CreateDirectory(Datafolderbroser.SelectedPath & "\project")
                        Directory.CreateDirectory(Datafolderbroser.SelectedPath & "\attached")
                        Dim configfolder As String = Datafolderbroser.SelectedPath & "\config"
                        Dim sw As System.IO.StreamWriter
                        Dim filename As String

                        ' status.txt holds one tab-separated status name and colour per line, and
                        ' owner.txt holds one owner name per line; both use Encoding.Default, like
                        ' every other text file read or written here.
                        filename = configfolder & "\status.txt"
                        sw = New StreamWriter(filename, False, Encoding.Default)
                        sw.WriteLine("open" & vbTab & "Red")
                        sw.WriteLine("close" & vbTab & "Green")
                        sw.Close()

                        filename = configfolder & "\owner.txt"
                        sw = New StreamWriter(filename, False, Encoding.Default)
                        sw.WriteLine("山田　太郎")
                        sw.WriteLine("田中　花子")
                        sw.Close()

                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                End If
            End If
            'datafolder save
            regkey = Registry.CurrentUser.CreateSubKey("Software\ps_lite\WDir")
            regkey.SetValue("string", Datafolderbroser.SelectedPath)
            regkey.SetValue("int", 100)
            regkey.Close()
        Else
            ' On cancel, WDir and TextBox1 are refreshed from the registry, or left as they were
            ' when no key exists.
            regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
            If regkey Is Nothing Then
                Exit Sub
            Else
                WDir = regkey.GetValue("string")
                regkey.Close()
                TextBox1.Text = WDir
            End If
        End If
        'Datafolder reg load
        Try
            ' Re-reads the stored path after either branch, so TextBox1 shows what the registry
            ' now holds.
            regkey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
            If regkey Is Nothing Then
                Exit Sub
            Else
                WDir = regkey.GetValue("string")
                regkey.Close()
                TextBox1.Text = WDir
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click


        ' Same LicenseFlag gate as Button2, here in front of Form8.
        If LicenseFlag = 1 Then
            Dim abc = "ライセンス番号がほかのPCで使われています。"
            MsgBox(abc)
            Exit Sub
        End If

        Form8.Show()

    End Sub

    ''' <summary>
    ''' Appends the current WDir as a new line; append mode creates bookmark.ini if it is missing,
    ''' and an empty WDir adds a blank line.
    ''' </summary>
    Private Sub 追加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 追加ToolStripMenuItem.Click
        UDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ps_lite"
        BookFile = UDir & "\bookmark.ini"
        If Not Directory.Exists(UDir) Then
            Directory.CreateDirectory(UDir)
        End If

        Dim sw As New StreamWriter(BookFile, True, Encoding.Default)
        sw.WriteLine(WDir)
        sw.Close()
    End Sub

    ''' <summary>
    ''' Attached at run time to the bookmark drop-down, so sender is the bookmark menu item; clicks
    ''' on items 0 to 2, the fixed entries, do nothing.
    ''' </summary>
    Private Sub Menustrip1_click(sender As Object, e As ToolStripItemClickedEventArgs)

        Dim index = DirectCast(sender, ToolStripMenuItem).DropDownItems.IndexOf(e.ClickedItem)
        If index < 3 Then
        Else
            regkey = Registry.CurrentUser.CreateSubKey("Software\ps_lite\WDir")
            ' Uses BookArray as loaded when the menu was last opened, so the index matches the
            ' item that was shown.
            regkey.SetValue("string", BookArray(index - 3))
            regkey.SetValue("int", 100)
            regkey.Close()

            ' The file is read again, and WDir is set from the fresh list at the same index.
            BookArray.Clear()
            Dim sr As StreamReader
            If File.Exists(BookFile) Then
                sr = New StreamReader(BookFile, Encoding.Default)
                While sr.Peek() <> -1
                    BookArray.Add(sr.ReadLine())
                End While
                sr.Close()

                WDir = BookArray(index - 3)
                TextBox1.Text = WDir
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opened without the license check.
    ''' </summary>
    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        Form9.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the bookmark items from bookmark.ini each time the menu is clicked.
    ''' </summary>
    Private Sub ブックマークToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ブックマークToolStripMenuItem.Click
        UDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\ps_lite"
        BookFile = UDir & "\bookmark.ini"

        ' RemoveAt(3) runs once per item past the third; e.g. five items give two removals,
        ' leaving the three fixed ones.
        For i As Integer = 3 To ブックマークToolStripMenuItem.DropDown.Items.Count - 1
            ブックマークToolStripMenuItem.DropDown.Items.RemoveAt(3)
        Next
        Dim line As String

        Dim sr As StreamReader
        If File.Exists(BookFile) Then
            sr = New StreamReader(BookFile, Encoding.Default)
            While sr.Peek() <> -1
                line = sr.ReadLine()
                ブックマークToolStripMenuItem.DropDown.Items.Add(line)
                ' Removing before adding keeps exactly one subscription, however often the menu is
                ' rebuilt.
                RemoveHandler ブックマークToolStripMenuItem.DropDownItemClicked, AddressOf Me.Menustrip1_click
                AddHandler ブックマークToolStripMenuItem.DropDownItemClicked, AddressOf Me.Menustrip1_click
            End While
            sr.Close()
        Else
        End If

        Dim sr2 As StreamReader
        ' BookArray is refilled from the same file so its positions line up with the items just
        ' added.
        BookArray.Clear()
        If File.Exists(BookFile) Then
            sr2 = New StreamReader(BookFile, Encoding.Default)
            While sr2.Peek() <> -1
                BookArray.Add(sr2.ReadLine())
            End While
            sr2.Close()
        End If
    End Sub

    Private Sub バージョン情報ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles バージョン情報ToolStripMenuItem1.Click
        help.Show()
    End Sub

    ''' <summary>
    ''' Like Config, opened without the license check.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form10.Show()
    End Sub

    Private Sub シリアルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles シリアルToolStripMenuItem.Click
        Form11.Show()
    End Sub

End Class
