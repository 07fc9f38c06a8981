Imports ps_lite

Public Class CreateProjectTests

    ''' <summary>
    ''' Picks the search screen's first row through ToolStripMenuItem1 and returns the CreateProject
    ''' editor that this opens for it.
    ''' </summary>
    Private Shared Function EditFirstProject() As CreateProject
        Dim Search = OpenSearch()
        PickRow(Search.DataGridView1, 0, Search.ToolStripMenuItem1)
        Return Opened(Of CreateProject)()
    End Function

    <Fact>
    Public Sub SavingANewProjectWritesItsFileNamedWithTheMacPart()
        Using Data As New DataFolder()
            NewProject("新規案件", Status:="close", Owner:="田中　花子")
            Dim Saved = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt").Single()
            ' GetMac gives colon-separated pairs, and items 4 and 5 are the last two, so an
            ' address ending 1A:2B gives the suffix 1A2B.
            Dim Mac = Split(GetMac(), ":")
            ' No licence number is stored, so the serial part is 1.
            Assert.EndsWith("_1_" & Mac(4) & Mac(5) & ".txt", Saved)
            Dim Lines = File.ReadAllLines(Saved)
            ' The first five lines are title, status, owner, start and due, with the dates in long
            ' date form.
            Assert.Equal({"新規案件", "close", "田中　花子", #2026-12-01#.ToLongDateString(), #2026-12-10#.ToLongDateString()}, Lines.Take(5))
            ' Lines(5) and Lines(14) are the first and last of ten free fields, and Lines(15)
            ' holds the detail.
            Assert.Equal({"free1", "free10", "detail"}, {Lines(5), Lines(14), Lines(15)})
            Dim Name = Path.GetFileNameWithoutExtension(Saved)
            ' Each saved project gets an attachment folder named after its file without the .txt.
            Assert.True(Directory.Exists(Path.Combine(Data.Path, "attached", Name)))
        End Using
    End Sub

    <Fact>
    Public Sub SaveRefusesAnEmptyTitleAndAStartAfterTheEnd()
        Using Data As New DataFolder()
            OpenSearch().CreateButton.PerformClick()
            Using Answers As New Modal()
                ' Both saves are refused, each with its own message, so the project folder stays
                ' empty.
                SaveItem("")
                SaveItem("逆順", Start:=#2026-12-10#, Due:=#2026-12-01#)
                Assert.Equal({"タイトルは必須です", "開始日>完了予定日となっています"}, Answers.Texts)
            End Using
            Assert.Empty(Directory.GetFiles(Path.Combine(Data.Path, "project")))
        End Using
    End Sub

    <Fact>
    Public Sub AttachmentsAreCountedThenTheFolderIsMadeAndOpened()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件")
            Dim Attached = Path.Combine(Data.Path, "attached", "p_1")
            File.WriteAllText(Path.Combine(Attached, "図面.txt"), "")
            File.WriteAllText(Path.Combine(Attached, "仕様書.txt"), "")
            ' Only the two files at the top level count; the file inside subfolder t_1 is not
            ' counted, so Label1 shows 2.
            Directory.CreateDirectory(Path.Combine(Attached, "t_1"))
            File.WriteAllText(Path.Combine(Attached, "t_1", "議事録.txt"), "")
            Dim Item = EditFirstProject()
            Assert.Equal("2", Item.Label1.Text)
            Directory.Delete(Attached, True)
            ' With the folder deleted, the first click must make it again.
            Item.Button1.PerformClick()
            Assert.True(Directory.Exists(Attached))
            ' Opening the folder is handed to the file manager.
            Using Opener As New Desktop()
                ' The second click finds the folder there and hands its path to the opener.
                Item.Button1.PerformClick()
                Assert.Equal(Attached, Opener.Opened())
            End Using
            Item.Close()
            Using Answers As New Modal()
                ' A new project that has not been saved has no file name yet, so Button1 only
                ' shows the message.
                Opened(Of SearchProject)().CreateButton.PerformClick()
                Opened(Of CreateProject)().Button1.PerformClick()
                Assert.Equal({"新規保存後ファイルを添付できます"}, Answers.Texts)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MailHandsTheItemToTheMailClient()
        Using Data As New DataFolder(), Opener As New Desktop()
            Data.WriteItem("p_1", "案件", Detail:="詳細" & vbLf & "2行目")
            EditFirstProject().MailButton.PerformClick()
            ' The detail's line feed is sent as %0D%0A, a CR LF pair, while the Japanese text is
            ' left unescaped.
            Assert.Equal("mailto:?subject=案件&body=詳細%0D%0A2行目", Opener.Opened())
        End Using
    End Sub
End Class
