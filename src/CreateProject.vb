' Shows a Windows form for creating or editing one record at one of three levels: project, task or
' action. The constructor reads the working folder and serial from the current user's registry,
' applies a project-count limit, loads parent titles and the status and owner lists, and in edit
' mode fills the fields from the record's file. SaveButton_Click writes the record back to a
' line-based text file, creates that record's folders when it is new, and appends a change line to
' a log. The mail and attachment buttons reuse the names and level numbers kept in the fields.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Public Class CreateProject
    ''' <summary>
    ''' Set once by the parameterised constructor and read by every handler; PName, TName and Aname
    ''' name the project, task and action files and folders under WDir.
    ''' </summary>
    Dim WDir As String, ProjectDir As String, FullPath As String, PName As String, TName As String, Aname As String, FileRead As String
    Dim ModeNum As Integer, TypeNum As Integer
    ''' <summary>
    ''' Index 0 is empty so ModeNum and TypeNum (1 to 3) index these arrays directly, for example
    ''' Type(2) is the middle level.
    ''' </summary>
    Dim Mode() As String = {"", "新規", "編集", "削除"}
    Dim Type() As String = {"", "大分類", "中分類", "小分類"}
    Dim MacAdd As String, MacAdd2 As String, DtNow As Date, DtNowString As String
    Dim OrgFileName As String, AttachDir As String, SerialHex As String, SerialDec As Long



    ''' <summary>
    ''' Designer constructor; the parameterised one below calls it first so the controls exist
    ''' before it touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' ModeNum is 1 for new and 2 for edit; TypeNum is 1, 2 or 3 for project, task or action. If
    ''' the WDir registry key is missing, nothing after the assignments runs and the form stays
    ''' blank.
    ''' </summary>
    Public Sub New(ByVal FullPath1 As String, ByVal PName1 As String, ByVal TName1 As String, ByVal AName1 As String, ByVal ModeNum1 As Integer, ByVal TypeNum1 As Integer)
        Me.New()
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim arrLines As ArrayList, CreatedDate As Date, ChangedDate As Date
        Dim objFso As StreamReader
        Dim ConfigFile As String
        Dim SerialInt As Integer
        Dim AttachCount As Integer
        PName = PName1
        TName = TName1
        Aname = AName1
        FullPath = FullPath1
        ModeNum = ModeNum1
        TypeNum = TypeNum1
        RegKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir", False)
        If Not RegKey Is Nothing Then
            WDir = RegKey.GetValue("string")
            RegKey.Close()
            RegKey = Registry.CurrentUser.OpenSubKey("Software\ps_lite\Serial", False)
            If RegKey Is Nothing Then
                ' Without a Serial key the serial is "1", which gives SerialInt 1 below and keeps
                ' the limit active.
                SerialHex = 1
            Else
                SerialHex = RegKey.GetValue("string")
            End If

            ProjectDir = WDir + "\project"
            Dim ProjectCount As Integer = 0
            If System.IO.Directory.Exists(ProjectDir) Then
                ' Every .txt file directly in the project folder counts as one project.
                Dim fs As String() = System.IO.Directory.GetFiles(ProjectDir, "*.txt")
                For Each f As String In fs
                    ProjectCount = ProjectCount + 1
                Next f
            End If
            SerialInt = 1
            Try
                ' The serial is read as hex; if it does not parse, SerialInt keeps its value of 1.
                ' Only a value that is a multiple of 997 makes SerialInt 0.
                SerialDec = Convert.ToInt32(SerialHex, 16)
                SerialInt = SerialDec Mod 997
            Catch ex As Exception

            End Try
            ' And binds tighter than Or: the check stops a new project when two or more exist, or
            ' any edit when three or more exist. Returning here leaves the remaining fields empty.
            If SerialInt > 0 And ProjectCount >= 2 And ModeNum = 1 And TypeNum = 1 Or SerialInt > 0 And ProjectCount >= 3 And ModeNum = 2 Then
                MsgBox("プロジェクト数が2つ以上です。ライセンス番号を入力してください")
                detail.ReadOnly = True
                Exit Sub
            End If

            ' Only the field for the record's own level becomes editable, and the form colour
            ' marks the level.
            Select Case TypeNum
                Case "1"
                    ProjectText.ReadOnly = False
                    Me.BackColor = Color.FromArgb(246, 220, 211)
                    ProjectLabel.ForeColor = Color.Red
                    ProjectLabel.Font = New Font(ProjectLabel.Font, FontStyle.Bold)
                Case "2"
                    TaskText.ReadOnly = False
                    Me.BackColor = Color.FromArgb(229, 236, 249)
                    TaskLabel.ForeColor = Color.Red
                    TaskLabel.Font = New Font(TaskLabel.Font, FontStyle.Bold)
                Case "3"
                    ActionText.ReadOnly = False
                    Me.BackColor = Color.FromArgb(196, 246, 196)
                    ActionLabel.ForeColor = Color.Red
                    ActionLabel.Font = New Font(ActionLabel.Font, FontStyle.Bold)
            End Select


            arrLines = New ArrayList()
            Dim PageText As String
            PageText = "新規"

            ' The first line of each file is its title. The project file is read for every case
            ' except a new project.
            If Not (ModeNum = 1 And TypeNum = 1) Then
                FileRead = WDir + "\project\" + PName + ".txt"
                objFso = New StreamReader(FileRead, Encoding.Default)
                Do While objFso.Peek <> -1
                    arrLines.Add(objFso.ReadLine)
                Loop
                ProjectText.Text = arrLines.Item(0)
                objFso.Close()

                PageText = arrLines.Item(0)
            End If
            arrLines.Clear()
            ' By precedence this is Not ((new And task) Or project), so the task file is read when
            ' editing a task and for any action.
            If Not (ModeNum = 1 And TypeNum = 2 Or TypeNum = 1) Then
                FileRead = WDir + "\project\" + PName + "\" + TName + ".txt"
                objFso = New StreamReader(FileRead, Encoding.Default)
                Do While objFso.Peek <> -1
                    arrLines.Add(objFso.ReadLine)
                Loop
                TaskText.Text = arrLines.Item(0)
                objFso.Close()

                ' PageText ends as the title of the deepest file read, or "新規" when none was read;
                ' it goes into the window caption.
                PageText = arrLines.Item(0)
            End If

            arrLines.Clear()
            If ModeNum = 2 And TypeNum = 3 Then
                FileRead = WDir + "\project\" + PName + "\" + TName + "\" + Aname + ".txt"
                objFso = New StreamReader(FileRead, Encoding.Default)
                Do While objFso.Peek <> -1
                    arrLines.Add(objFso.ReadLine)
                Loop
                ActionText.Text = arrLines.Item(0)
                objFso.Close()

                PageText = arrLines.Item(0)
            End If

            CurrentFolder.Text = WDir
            CurrentFile.Text = FullPath
            Me.Text = Type(TypeNum) + "(" + PageText + ")"

            ' With an empty path both dates keep the default Date value.
            If FullPath <> "" Then
                CreatedDate = File.GetCreationTime(FullPath)
                ChangedDate = File.GetLastWriteTime(FullPath)
            End If

            Label10.Text = CreatedDate
            Label11.Text = ChangedDate

            MacAdd = GetMac()
            Dim arrayMacAdd() As String = Split(MacAdd, ":")
            ' Joins the last two octets of the MAC: "00:1A:2B:3C:4D:5E" gives "4D5E".
            MacAdd2 = arrayMacAdd(4) + arrayMacAdd(5)
            DtNow = DateTime.Now
            DtNowString = DtNow.ToString
            ' Strips "/" and ":" and turns spaces into "_", so a culture format like yyyy/MM/dd
            ' H:mm:ss becomes yyyyMMdd_Hmmss. With the serial and MAC tail, this forms the base
            ' name for new files and folders.
            DtNowString = DtNowString.Replace("/", "").Replace(":", "")
            DtNowString = DtNowString.Replace(" ", "_")
            OrgFileName = DtNowString + "_" + SerialHex + "_" + MacAdd2

            StatusList.Items.Clear()
            ConfigFile = WDir + "\config\status.txt"
            objFso = New StreamReader(ConfigFile, Encoding.Default)
            Do While objFso.Peek() <> -1
                ' status.txt is tab-separated; only the first column is listed.
                Dim sTokens() As String = Split(objFso.ReadLine, vbTab)
                StatusList.Items.Add(sTokens(0))
            Loop
            objFso.Close()

            OwnerList.Items.Clear()
            ConfigFile = WDir + "\config\owner.txt"
            objFso = New StreamReader(ConfigFile, Encoding.Default)
            Do While objFso.Peek() <> -1
                OwnerList.Items.Add(objFso.ReadLine)
            Loop
            objFso.Close()

            If ModeNum = 2 Then
                Dim arrLines2 As ArrayList
                arrLines2 = New ArrayList()
                Dim objFso2 As StreamReader
                objFso2 = New StreamReader(FullPath, Encoding.Default)
                Do While objFso2.Peek <> -1
                    arrLines2.Add(objFso2.ReadLine)
                Loop
                Dim a = arrLines2.Count - 1
                StatusList.Text = arrLines2.Item(1)
                OwnerList.Text = arrLines2.Item(2)
                StartDate.Text = arrLines2.Item(3)
                EndDate.Text = arrLines2.Item(4)
                ' Joins the detail lines with CRLF but adds none after the last, so unchanged text
                ' saves back the same.
                For i As Integer = 15 To a
                    detail.AppendText(arrLines2.Item(i))
                    If i < a Then
                        detail.AppendText(vbCrLf)
                    End If
                Next

                objFso2.Close()
            End If
            If ModeNum = 2 Then
                If TypeNum = 1 Then
                    ' Unused levels are passed as empty strings; the returned count is shown in
                    ' Label1.
                    AttachCount = CheckAttached(WDir, PName, "", "", 1)
                ElseIf TypeNum = 2 Then
                    AttachCount = CheckAttached(WDir, PName, TName, "", 2)
                ElseIf TypeNum = 3 Then
                    AttachCount = CheckAttached(WDir, PName, TName, Aname, 3)
                End If
                Label1.Text = AttachCount

            End If
        End If
    End Sub

    Private Sub MailButton_Click(sender As Object, e As EventArgs) Handles MailButton.Click
        Dim ToAdd As String = "", Title As String = ""
        Dim Detail2 As String = ""
        ToAdd = ""
        If TypeNum = 1 Then
            Title = ProjectText.Text
        End If
        If TypeNum = 2 Then
            Title = TaskText.Text
        End If
        If TypeNum = 3 Then
            Title = ActionText.Text
        End If
        Detail2 = detail.Text
        ' Folding CRLF to LF first makes each line break become exactly one encoded CRLF in the
        ' mailto body.
        Detail2 = Detail2.Replace(vbCrLf, vbLf).Replace(vbLf, "%0D%0A")
        Call Process.Start("mailto:" & ToAdd & "?subject=" & Title & "&body=" & Detail2)

    End Sub

    ''' <summary>
    ''' In edit mode the record's own file is overwritten; in new mode a file named from OrgFileName
    ''' is created in the parent's folder. The form closes after writing, and then the folders and
    ''' log are handled.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        DtNow = DateTime.Now
        Dim OutputDir As String, WriteFile As String, Title As String, FreeDataName As String, freeDataText As String,
            StartTime As Date, DtNowString As String
        Dim ChangeLog As String, LogFile As String, File As String
        Dim UserName As String, CompName As String
        DtNowString = DtNow.ToString
        DtNowString = DtNowString.Replace("/", "").Replace(":", "")
        ' OutputDir is only set for new records; edit mode writes to FullPath instead.
        If ModeNum = 1 And TypeNum = 1 Then
            OutputDir = WDir + "\project"
        ElseIf ModeNum = 1 And TypeNum = 2 Then
            OutputDir = WDir + "\project\" + PName
        ElseIf ModeNum = 1 And TypeNum = 3 Then
            OutputDir = WDir + "\project\" + PName + "\" + TName
        End If
        If ModeNum = 2 Then
            WriteFile = FullPath
        ElseIf TypeNum = 1 Then
            WriteFile = OutputDir + "\p_" + OrgFileName + ".txt"
        ElseIf TypeNum = 2 Then
            WriteFile = OutputDir + "\t_" + OrgFileName + ".txt"
        ElseIf TypeNum = 3 Then
            WriteFile = OutputDir + "\a_" + OrgFileName + ".txt"
        End If

        StartTime = StartDate.Text
        ' StartDate.Text is converted to a Date, and EndDate.Text is compared against it; an end
        ' before the start cancels the save.
        If EndDate.Text < StartTime Then
            MsgBox("開始日>完了予定日となっています")
            Exit Sub
        End If
        If TypeNum = 1 Then
            Title = ProjectText.Text
        End If
        If TypeNum = 2 Then
            Title = TaskText.Text
        End If
        If TypeNum = 3 Then
            Title = ActionText.Text
        End If

        If Title = "" Then
            MsgBox("タイトルは必須です")
            Exit Sub
        End If

        Dim objFso5 = New StreamWriter(WriteFile, False, Encoding.Default)
        objFso5.WriteLine(Title)
        objFso5.WriteLine(StatusList.Text)
        objFso5.WriteLine(OwnerList.Text)
        objFso5.WriteLine(StartDate.Text)
        objFso5.WriteLine(EndDate.Text)
        For I As Integer = 1 To 10
            freeDataText = I.ToString
            FreeDataName = "free" + freeDataText
            objFso5.WriteLine(FreeDataName)
        Next
        objFso5.WriteLine(detail.Text)
        objFso5.Close()
        Me.Close()
        If ModeNum = 1 And TypeNum = 1 Then
            ' A new project gets matching project and attached folders; a new task gets both under
            ' its project; a new action gets only an attached folder.
            System.IO.Directory.CreateDirectory(WDir + "\project\p_" + OrgFileName)
            System.IO.Directory.CreateDirectory(WDir + "\attached\p_" + OrgFileName)
        ElseIf ModeNum = 1 And TypeNum = 2 Then
            System.IO.Directory.CreateDirectory(WDir + "\project\" + PName + "\t_" + OrgFileName)
            System.IO.Directory.CreateDirectory(WDir + "\attached\" + PName + "\t_" + OrgFileName)
        ElseIf ModeNum = 1 And TypeNum = 3 Then
            System.IO.Directory.CreateDirectory(WDir + "\attached\" + PName + "\" + TName + "\a_" + OrgFileName)
        End If
        ' The log uses the unstripped timestamp, with its separators kept.
        DtNowString = DtNow.ToString
        UserName = System.Environment.UserName
        CompName = System.Environment.MachineName
        If ModeNum = 1 And TypeNum = 1 Then
            ' A new project logs into its own new folder; every other case appends to PName.log
            ' inside the PName folder.
            LogFile = WDir + "\project\p_" + OrgFileName + "\p_" + OrgFileName + ".log"
            ChangeLog = DtNowString + " 新規案件「" + Title + "」が作成がされました。from (" + UserName + "/" + CompName + ")" + vbCrLf
        ElseIf ModeNum = 1 And TypeNum = 2 Then
            ChangeLog = DtNowString + " 新規中分類「" + Title + "」が追加されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        ElseIf ModeNum = 1 And TypeNum = 3 Then
            ChangeLog = DtNowString + " 新規小分類「" + Title + "」が追加されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        ElseIf ModeNum = 2 And TypeNum = 1 Then
            ChangeLog = DtNowString + "大分類「" + Title + "」が変更されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        ElseIf ModeNum = 2 And TypeNum = 2 Then
            ChangeLog = DtNowString + "中分類「" + Title + "」が変更されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        ElseIf ModeNum = 2 And TypeNum = 3 Then
            ChangeLog = DtNowString + "小分類「" + Title + "」が変更されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        Else
            ChangeLog = DtNowString + "「" + Title + "」が変更されました。from (" + UserName + "/" + CompName + ")" + vbCrLf
            LogFile = WDir + "\project\" + PName + "\" + PName + ".log"
        End If

        File = WDir + "\project\" + PName
        'フォルダが既にあるかどうかを調べる
        If Not System.IO.Directory.Exists(File) Then
            '新しいフォルダを作る
            System.IO.Directory.CreateDirectory(File)
        End If
        ' The log is opened in append mode with Shift_JIS, while the record files use
        ' Encoding.Default.
        Dim objFso8 = New StreamWriter(LogFile, True, Encoding.GetEncoding("shift_jis"))
        objFso8.Write(ChangeLog)
        objFso8.Close()
    End Sub

    ''' <summary>
    ''' Returns the MACAddress of the first adapter that the WMI query lists; with no match the
    ''' result is Nothing, and the caller's split would fail.
    ''' </summary>
    Public Function GetMac() As String
        Dim sMac As String
        Dim dEnum As Object
        Dim sQuery As String
        Dim oItem As Object

        sQuery = "SELECT * FROM Win32_NetworkAdapter " & _
            "WHERE MACAddress IS NOT NULL"

        '[WMI]
        '   「Windows Management Instrumentation」から情報を取得します.
        '   "winmgmts:"	: ローカルコンピュータのWMI名前空間へのモニカ
        dEnum = GetObject("winmgmts:").ExecQuery(sQuery)
        For Each oItem In dEnum
            sMac = oItem.MACAddress
            Exit For    '※先頭のもののみ取得する
        Next
        Return sMac
    End Function

    ''' <summary>
    ''' Opens the record's attachment folder in the shell. In edit mode, a missing folder is created
    ''' but not opened on that click.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim AttachDir As String

        If TypeNum = 1 Then
            AttachDir = WDir + "\attached\" + PName
        ElseIf TypeNum = 2 Then
            AttachDir = WDir + "\attached\" + PName + "\" + TName
        ElseIf TypeNum = 3 Then
            AttachDir = WDir + "\attached\" + PName + "\" + TName + "\" + Aname
        End If

        If ModeNum = 1 Then
            MsgBox("新規保存後ファイルを添付できます")
        End If
        If ModeNum = 2 Then
            If System.IO.Directory.Exists(AttachDir) Then
                Call Process.Start(AttachDir)
            Else
                Call System.IO.Directory.CreateDirectory(AttachDir)
            End If

        End If
    End Sub
End Class
