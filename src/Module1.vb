' Manages a file-based tree of projects, tasks and actions under a working folder. A project is
' WDir\project\P.txt, its tasks are WDir\project\P\T.txt, and each task's actions are
' WDir\project\P\T\A.txt, while WDir\attached\ holds attached files in the same nesting. Each path
' method takes the level as 1, 2 or 3, builds the matching paths itself, and writes the module
' fields WDir and ProjectDir on every call. MoveProject renames an item's .txt to .bak,
' RecoverProject renames it back, and DeleteProject only deletes the .bak, so an item's file is
' removed only after it has been moved. CreateReport builds a status-by-owner summary for each
' task from two config lists, and CreateDetail appends one action's text to a report file.
Imports System.IO
Imports System.Text

Module Module1

    Dim FullPath As String
    Dim PName As String
    Dim TName As String
    Dim Aname As String
    Dim TAName As String
    Dim ModeNum As Integer
    Dim TypeNum As Integer
    Private Mode() As String = {"", "新規", "編集", "削除"}
    ''' <summary>
    ''' Index 0 is left empty so that indexes 1 to 3 line up with the Type1 codes used by the
    ''' methods below.
    ''' </summary>
    Private Type() As String = {"", "プロジェクト", "タスク", "アクション"}
    Private IdArray(1000) As String
    Private TitleArray(1000) As String
    Private StatusArray(1000) As String
    Private OwnerArray(1000) As String
    Dim MacAdd As String
    Dim MacAdd2 As String
    Dim OrgFileName As String
    Dim AttachDir As String
    ''' <summary>
    ''' Shared by every path method and overwritten on each call, so its value only reflects the
    ''' most recent call.
    ''' </summary>
    Dim WDir As String
    ''' <summary>
    ''' Usually WDir\project, but CreateReport points it at one project's own folder, and the next
    ''' path method resets it.
    ''' </summary>
    Dim ProjectDir As String
    Dim FullFileName As String
    Dim StatusList As New ArrayList
    Dim StatusColor As New ArrayList
    Dim OwnerList As New ArrayList
    Dim DtNow As DateTime
    Dim DtNowString As String
    Dim StatusSelected As String
    Dim OwnerSelected As String
    Dim RadioGantt As Integer

    Public Sub CopyProject(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer)
        ' GetMac returns a colon-separated address. For example, "00:1A:2B:3C:4D:5E" splits into
        ' six parts, and parts 4 and 5 give "4D5E".
        MacAdd = GetMac()
        Dim spl() As String = Split(MacAdd, ":")
        MacAdd2 = spl(4) & spl(5)

        DtNow = DateTime.Now
        ' The culture's date format is flattened for use in a file name. Slashes and colons are
        ' removed and the space becomes "_", so a value shaped like "yyyy/MM/dd HH:mm:ss" becomes
        ' "yyyyMMdd_HHmmss".
        DtNowString = DtNow.ToString.Replace("/", "").Replace(":", "").Replace(" ", "_")

        ' Two copies made in the same second on the same machine get the same suffix, and the
        ' overwrite flags below let the later copy replace the earlier one.
        Dim OrgSuffix As String = DtNowString & "_" & MacAdd2
        WDir = WDir1
        ProjectDir = WDir & "\project"
        Dim OrgFile, NewFile, OrgDir, NewDir, OrgAttachDir, NewAttachDir As String

        ' For a Type1 outside 1 to 3, every path stays Nothing, and both checks below then skip
        ' all work.
        Select Case Type1
            Case 1 'project
                OrgFile = ProjectDir & "\" & PName1 & ".txt"
                ' The copy sits beside the original under a p_, t_ or a_ name. The file is copied
                ' as it is, so its first line still holds the original title.
                NewFile = ProjectDir & "\p_" & OrgSuffix & ".txt"
                OrgDir = WDir & "\project\" & PName1
                NewDir = WDir & "\project\p_" & OrgSuffix
                OrgAttachDir = WDir & "\attached\" & PName1
                NewAttachDir = WDir & "\attached\p_" & OrgSuffix
            Case 2 'task
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".txt"
                NewFile = ProjectDir & "\" & PName1 & "\t_" & OrgSuffix & ".txt"
                OrgDir = WDir & "\project\" & PName1 & "\" & TName1
                NewDir = WDir & "\project\" & PName1 & "\t_" & OrgSuffix
                OrgAttachDir = WDir & "\attached\" & PName1 & "\" & TName1
                NewAttachDir = WDir & "\attached\" & PName1 & "\t_" & OrgSuffix
            Case 3 'action
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".txt"
                NewFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\a_" & OrgSuffix & ".txt"
                OrgAttachDir = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
                NewAttachDir = WDir & "\attached\" & PName1 & "\" & TName1 & "\a_" & OrgSuffix
        End Select

        If OrgFile <> "" Then
            ' The overwrite flag replaces a copy that already has the same name.
            File.Copy(OrgFile, NewFile, True)
        End If

        ' Actions never set OrgDir. A Nothing string equals "" in VB, so for an action only its
        ' .txt file is copied, and its attachment folder is not.
        ' A folder that does not exist is left out, as DeleteProject does.
        If OrgDir <> "" And OrgAttachDir <> "" Then
            ' With overwrite True, CopyDirectory merges into a target that already exists,
            ' replacing files with the same names.
            If Directory.Exists(OrgDir) Then My.Computer.FileSystem.CopyDirectory(OrgDir, NewDir, True)
            If Directory.Exists(OrgAttachDir) Then My.Computer.FileSystem.CopyDirectory(OrgAttachDir, NewAttachDir, True)
        End If

    End Sub

    ''' <summary>
    ''' Removes an item that MoveProject has already turned into a .bak, along with its folder of
    ''' children and its attachment folder. Any of the three that does not exist is skipped.
    ''' </summary>
    Public Sub DeleteProject(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer)
        Dim OrgFile, OrgDir, OrgAttachDir As String
        WDir = WDir1
        ProjectDir = WDir & "\project"

        Select Case Type1
            Case 1 'project
                OrgFile = ProjectDir & "\" & PName1 & ".bak"
                OrgDir = WDir & "\project\" & PName1
                OrgAttachDir = WDir & "\attached\" & PName1
            Case 2 'task
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".bak"
                OrgDir = WDir & "\project\" & PName1 & "\" & TName1 & "\" & AName1
                OrgAttachDir = WDir & "\attached\" & PName1 & "\" & TName1
            Case 3 'action
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".bak"
                OrgAttachDir = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
        End Select

        If File.Exists(OrgFile) Then
            File.Delete(OrgFile)
        End If
        ' The recursive delete removes everything under the folder, so for a project every task
        ' and action file beneath it goes too.
        If Directory.Exists(OrgDir) Then
            Directory.Delete(OrgDir, True)
        End If
        If Directory.Exists(OrgAttachDir) Then
            Directory.Delete(OrgAttachDir, True)
        End If
    End Sub

    ''' <summary>
    ''' Undoes MoveProject by renaming the item's .bak back to .txt. Folders and attachments were
    ''' never moved, so they need no change.
    ''' </summary>
    Public Sub RecoverProject(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer)
        Dim OrgFile As String
        Dim NewFile As String
        WDir = WDir1
        ProjectDir = WDir & "\project"

        Select Case Type1
            Case 1 'project
                OrgFile = ProjectDir & "\" & PName1 & ".bak"
                NewFile = ProjectDir & "\" & PName1 & ".txt"
                Dim OrgDir As String = WDir & "\project\" & PName1
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1
            Case 2 'task
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".bak"
                NewFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".txt"
                Dim OrgDir As String = WDir & "\project\" & PName1 & "\" & TName1 & "\" & AName1
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1 & "\" & TName1
            Case 3 'action
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".bak"
                NewFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".txt"
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
        End Select

        If File.Exists(OrgFile) Then
            ' File.Move does not overwrite. If a .txt with the target name already exists, this
            ' raises an exception.
            File.Move(OrgFile, NewFile)
        End If
    End Sub

    ''' <summary>
    ''' Soft delete: the .txt becomes .bak, so the item drops out of the "*.txt" listings used by
    ''' CreateReport. Its folders and attachments stay in place for RecoverProject or DeleteProject.
    ''' </summary>
    Public Sub MoveProject(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer)
        Dim OrgFile As String
        Dim NewFile As String
        WDir = WDir1
        ProjectDir = WDir & "\project"

        Select Case Type1
            Case 1 'project
                OrgFile = ProjectDir & "\" & PName1 & ".txt"
                NewFile = ProjectDir & "\" & PName1 & ".bak"
                Dim OrgDir As String = WDir & "\project\" & PName1
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1
            Case 2 'task
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".txt"
                NewFile = ProjectDir & "\" & PName1 & "\" & TName1 & ".bak"
                Dim OrgDir As String = WDir & "\project\" & PName1 & "\" & TName1 & "\" & AName1
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1 & "\" & TName1
            Case 3 'action
                OrgFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".txt"
                NewFile = ProjectDir & "\" & PName1 & "\" & TName1 & "\" & AName1 & ".bak"
                Dim OrgAttachDir As String = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
        End Select

        If File.Exists(OrgFile) Then
            ' Overwriting replaces a .bak left over from an earlier move of an item with the same
            ' name.
            My.Computer.FileSystem.MoveFile(OrgFile, NewFile, True)
        End If
    End Sub

    ''' <summary>
    ''' Writes a report for project PName1 and returns its path. It returns Nothing when the
    ''' project's .txt is not found, and then no report is written.
    ''' </summary>
    Public Function CreateReport(WDir1 As String, PName1 As String)
        Dim SearchList As String
        Dim SearchList2 As String
        Dim SearchList3 As String
        Dim i, j, k As Integer
        Dim SumPercent As Single
        Dim Data() As String
        Dim Data2() As String
        Dim SummaryArray As New ArrayList
        Dim SummaryArray2 As New ArrayList
        Dim Status As New ArrayList
        Dim Owner As New ArrayList
        Dim ReportFileName As String

        DtNow = DateTime.Now
        Dim DtNowString As String = DtNow.ToString.Replace("/", "")
        DtNowString = DtNowString.Replace(":", "").Replace(" ", "_")

        FullFileName = WDir1 & "\project\" & PName1 & ".txt"
        ' The report goes into the project's attachment folder, which must already exist, so it
        ' later counts in CheckAttached and FindAttached for that project.
        ReportFileName = WDir1 & "\attached\" & PName1 & "\Report_" & DtNowString & ".txt"

        'get config data
        Dim sConfigFileName As String = WDir1 & "\config\status.txt"
        ' Each line of status.txt is tab-separated, and only its first column is used. The line
        ' order sets the order of the status columns in every table.
        Dim sr As New StreamReader(sConfigFileName, Encoding.Default)

        Do While sr.Peek() <> -1
            Data = Split(sr.ReadLine(), vbTab)
            Status.Add(Data(0))
        Loop
        sr.Close()

        sConfigFileName = WDir1 & "\config\owner.txt"
        ' owner.txt holds one owner per line, and its order sets the order of the table rows.
        Dim sr2 As New StreamReader(sConfigFileName, Encoding.Default)

        Do While sr2.Peek() <> -1
            Owner.Add(sr2.ReadLine())
        Loop
        sr2.Close()

        'get large classification project file
        If File.Exists(FullFileName) Then

            'read project file
            Dim objReader As New StreamReader(FullFileName, Encoding.Default)

            Do While objReader.Peek() <> -1
                SummaryArray.Add(objReader.ReadLine)
            Loop
            objReader.Close()

            'write report
            Dim writer As New StreamWriter(ReportFileName, False, Encoding.Default)
            SearchList = "大分類: " + SummaryArray(0)
            writer.WriteLine(SearchList)
            SearchList = "進捗: " + SummaryArray(1)
            writer.WriteLine(SearchList)
            SearchList = "オーナー: " + SummaryArray(2)
            writer.WriteLine(SearchList)
            SearchList = "開始日: " + SummaryArray(3) + "          " + "完了日: " + SummaryArray(4)
            writer.WriteLine(SearchList)
            writer.WriteLine("詳細：")
            For i = 15 To SummaryArray.Count - 1
                writer.WriteLine(SummaryArray(i))
            Next
            writer.WriteLine()

            ProjectDir = WDir1 & "\project\" & PName1
            ' Only top-level .txt files count as tasks, so tasks renamed to .bak by MoveProject
            ' are left out of the report.
            For Each TargetFile In Directory.GetFiles(ProjectDir, "*.txt", SearchOption.TopDirectoryOnly)
                ' Created anew for each task, so counts never carry over between tasks. The first
                ' index is the status position and the second is the owner position, each from 0
                ' to 100.
                Dim dimList(100, 100) As Integer

                'get task project file
                SummaryArray.Clear()

                'check if file exists
                If File.Exists(TargetFile) Then

                    'read project file
                    Dim objReader2 As New StreamReader(TargetFile, Encoding.Default)

                    Do While objReader2.Peek() <> -1
                        SummaryArray.Add(objReader2.ReadLine)
                    Loop
                    objReader2.Close()

                    writer.WriteLine()
                    writer.WriteLine()
                    writer.WriteLine("###############################################################################################")
                    SearchList = "中分類: " + SummaryArray(0)
                    writer.WriteLine(SearchList)
                    SearchList = "進捗: " + SummaryArray(1)
                    writer.WriteLine(SearchList)
                    SearchList = "オーナー: " + SummaryArray(2)
                    writer.WriteLine(SearchList)
                    SearchList = "開始日: " + SummaryArray(3) + "          " + "完了日: " + SummaryArray(4)
                    writer.WriteLine(SearchList)
                    writer.WriteLine("詳細：")
                    For i = 15 To SummaryArray.Count - 1
                        writer.WriteLine(SummaryArray(i))
                    Next
                    writer.WriteLine()

                    writer.WriteLine("小分類集計")

                    'create header
                    SearchList = "オーナー"

                    ' Derives the task name from its file path, e.g. "C:\w\project\P1\T1.txt"
                    ' loses its extension to "C:\w\project\P1\T1", then splits on "\" to its last
                    ' part "T1". The task's actions are then read from the folder project\P1\T1.
                    Data2 = Split(Path.ChangeExtension(TargetFile, Nothing), Path.DirectorySeparatorChar)
                    Dim Num As Integer = Data2.Count() - 1
                    ' The task's actions are the .txt files in its own folder. Actions moved to
                    ' .bak are not counted.
                    Dim sFiles As String() = Directory.GetFiles(WDir1 & "\project\" & PName1 & "\" & Data2(Num), "*.txt", SearchOption.TopDirectoryOnly)

                    For Each FileName In sFiles

                        SummaryArray2.Clear()

                        'check if file exists
                        If File.Exists(FileName) Then

                            'read project file
                            Dim objReader3 As New StreamReader(FileName, Encoding.Default)

                            Do While objReader3.Peek() <> -1
                                SummaryArray2.Add(objReader3.ReadLine)
                            Loop
                            objReader3.Close()

                            For k = 0 To Owner.Count - 1
                                For j = 0 To Status.Count - 1
                                    ' An action adds to a cell only when its owner line and status
                                    ' line both equal a config entry. For example, with owners A
                                    ' and B and statuses Open and Done, an action owned by B with
                                    ' status Done adds 1 to dimList(1, 1). Actions whose owner or
                                    ' status is not in the lists are counted nowhere.
                                    If Owner(k) = SummaryArray2(2) And Status(j) = SummaryArray2(1) Then dimList(j, k) = dimList(j, k) + 1
                                Next
                            Next

                        End If

                    Next

                    ' The header repeats the status names in config order, with two tabs between
                    ' columns and a final "total" column.
                    SearchList = "オーナー"
                    For j = 0 To Status.Count() - 1
                        SearchList = SearchList + vbTab + vbTab + Status(j)
                    Next
                    SearchList = SearchList + vbTab + vbTab + "total"
                    writer.WriteLine(SearchList)

                    'write summary array
                    writer.WriteLine("-----------------------------------------------------------------------------------------")

                    ' Each owner row lists that owner's count for each status, then their sum.
                    For k = 0 To Owner.Count - 1
                        SearchList = Owner(k)
                        Dim RowSum As Integer = 0
                        For j = 0 To Status.Count - 1
                            SearchList2 = dimList(j, k).ToString
                            SearchList = SearchList + vbTab + vbTab + SearchList2
                            RowSum = RowSum + dimList(j, k)
                        Next
                        SearchList2 = RowSum.ToString
                        SearchList = SearchList + vbTab + vbTab + SearchList2
                        writer.WriteLine(SearchList)
                    Next

                    writer.WriteLine("-----------------------------------------------------------------------------------------")

                    SearchList = "total" & vbTab
                    ' maxSum is the total of every cell, meaning the number of counted actions in
                    ' this task. It is the denominator for the percentages below.
                    Dim maxSum As Integer = 0
                    Dim sum As Integer = 0
                    For j = 0 To Status.Count - 1
                        For k = 0 To Owner.Count - 1
                            maxSum = maxSum + dimList(j, k)
                        Next
                    Next
                    For j = 0 To Status.Count - 1
                        sum = 0
                        For k = 0 To Owner.Count - 1
                            sum = sum + dimList(j, k)
                        Next
                        ' Each status total is shown as a percentage of all counted actions, e.g.
                        ' 3 of 8 gives 37.5, rounded away from zero to 38.
                        ' With no counted action every status shows 0%.
                        SumPercent = If(maxSum = 0, 0, Math.Round((sum / maxSum) * 100, 0, MidpointRounding.AwayFromZero))
                        SearchList2 = sum.ToString
                        SearchList3 = SumPercent.ToString
                        SearchList = SearchList & vbTab & vbTab & SearchList2 & "(" & SearchList3 & "%)"
                    Next
                    SearchList2 = maxSum.ToString
                    ' The grand total is always labelled 100%, even when it is 0.
                    SearchList = SearchList & vbTab & vbTab & SearchList2 & "(100%)"
                    writer.WriteLine(SearchList)

                    writer.WriteLine()
                    writer.WriteLine("###############################################################################################")
                    writer.WriteLine()
                    writer.WriteLine()

                Else
                    Exit Function
                End If

            Next


            ' The closing banner is written once, after every task section.
            writer.WriteLine("###############################################################################################")
            writer.WriteLine("################                   小分類レポート                              ################")
            writer.WriteLine("###############################################################################################")
            writer.WriteLine()
            writer.Close()

            Return ReportFileName

        End If

    End Function

    ''' <summary>
    ''' Appends one action's block to ReportFile1, such as the path CreateReport returns, and
    ''' creates the file if it is absent. The block holds the name line from the task file, then the
    ''' action's status, owner, dates and details, laid out as in CreateReport.
    ''' </summary>
    Public Function CreateDetail(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, ReportFile1 As String)
        Dim SearchList As String

        Dim Summary As StreamReader
        Dim SummaryArray As New ArrayList
        Dim Summary2 As StreamReader
        Dim SummaryArray2 As New ArrayList

        'read project file
        Dim writer As New StreamWriter(ReportFile1, True, Encoding.Default)

        Dim FullFileName As String = WDir1 & "\project\" & PName1 & "\" & TName1 & "\" & AName1 & ".txt"

        Dim FullFileName1 As String = WDir1 & "\project\" & PName1 & "\" & TName1 & ".txt"

        If File.Exists(FullFileName1) Then
            Summary = New StreamReader(FullFileName1, Encoding.Default)
        End If
        If File.Exists(FullFileName) Then
            Summary2 = New StreamReader(FullFileName, Encoding.Default)
        End If

        'read and write summary array
        SummaryArray.Clear()
        SummaryArray2.Clear()

        Do While Summary.Peek() <> -1
            SummaryArray.Add(Summary.ReadLine)
        Loop
        Summary.Close()

        Do While Summary2.Peek() <> -1
            SummaryArray2.Add(Summary2.ReadLine)
        Loop
        Summary2.Close()

        writer.WriteLine("------------------------------------------------------------------------------------------------")
        ' Only the first line of the task file is used, to name the task above the action.
        SearchList = "中分類: " + SummaryArray(0)
        writer.WriteLine(SearchList)
        SearchList = "小分類: " + SummaryArray2(0)
        writer.WriteLine(SearchList)
        SearchList = "進捗: " + SummaryArray2(1)
        writer.WriteLine(SearchList)
        SearchList = "オーナー: " + SummaryArray2(2)
        writer.WriteLine(SearchList)
        SearchList = "開始日: " + SummaryArray2(3) + "          " + "完了日: " + SummaryArray2(4)
        writer.WriteLine(SearchList)
        writer.WriteLine("詳細：")
        For i = 15 To SummaryArray2.Count - 1
            writer.WriteLine(SummaryArray2(i))
        Next
        writer.WriteLine("------------------------------------------------------------------------------------------------")
        writer.Close()

    End Function

    ''' <summary>
    ''' Counts the files directly inside the item's attachment folder. Files in subfolders, such as
    ''' a project's task attachments, are not counted, and a missing folder gives 0.
    ''' </summary>
    Public Function CheckAttached(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer)
        Dim AttachDir As String
        Dim Count As Integer
        WDir = WDir1
        ProjectDir = WDir & "\project"

        Select Case Type1
            Case 1 'project
                AttachDir = WDir & "\attached\" & PName1
            Case 2 'task
                AttachDir = WDir & "\attached\" & PName1 & "\" & TName1
            Case 3 'action
                AttachDir = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
        End Select

        If Directory.Exists(AttachDir) Then
            ' For an invalid Type1, AttachDir stays Nothing, Directory.Exists returns False for
            ' it, and the count is 0.
            Count = Directory.GetFiles(AttachDir).Length
        Else
            Count = 0
        End If

        Return Count
    End Function

    ''' <summary>
    ''' Returns 1 if any top-level attached file contains keyword1, otherwise 0.
    ''' </summary>
    Public Function FindAttached(WDir1 As String, PName1 As String, TName1 As String, AName1 As String, Type1 As Integer, keyword1 As String)
        Dim AttachDir As String
        Dim i As Integer
        WDir = WDir1
        ProjectDir = WDir & "\project"
        Select Case Type1
            Case 1 'project
                AttachDir = WDir & "\attached\" & PName1
            Case 2 'task
                AttachDir = WDir & "\attached\" & PName1 & "\" & TName1
            Case 3 'action
                AttachDir = WDir & "\attached\" & PName1 & "\" & TName1 & "\" & AName1
        End Select

        i = 0

        If Directory.Exists(AttachDir) Then
            For Each AttachedFile As String In Directory.GetFiles(AttachDir, "*", SearchOption.TopDirectoryOnly)
                ' The test runs on the full path, so a keyword found in the folder part matches
                ' every file in the folder.
                If AttachedFile.Contains(keyword1) Then
                    i = 1
                End If
            Next
        End If

        Return i

    End Function


    ''' <summary>
    ''' Reads the whole file as Shift_JIS text. If the reader cannot be opened, the function returns
    ''' Nothing.
    ''' </summary>
    Function ReadLog(FileName1 As String) As String
        Dim objReader As StreamReader
        Try
            objReader = New StreamReader(FileName1, System.Text.Encoding.GetEncoding("shift_jis"))
        Catch Ex As Exception
            Exit Function
        End Try
        Dim str As String = objReader.ReadToEnd

        objReader.Close()

        Return str
    End Function

    ''' <summary>
    ''' Asks WMI for the network adapters that report a MAC address and returns the first one
    ''' enumerated. If none is found, the loop never runs and the function returns Nothing.
    ''' </summary>
    Public Function GetMac() As String

        Dim Query As String = "SELECT * FROM Win32_NetworkAdapter WHERE MACAddress IS NOT NULL"
        Dim wmi As Object
        Dim objItems As Object
        Dim objItem As Object

        wmi = GetObject("winmgmts:")
        objItems = wmi.ExecQuery(Query)

        For Each objItem In objItems
            Return objItem.MACAddress
        Next

    End Function
End Module
