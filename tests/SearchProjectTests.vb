Imports ps_lite

''' <summary>
''' Each test runs inside its own DataFolder, whose Dispose closes every open form, restores the
''' registry keys and deletes the folder, so forms and files from one test never reach the next.
''' </summary>
Public Class SearchProjectTests

    <Fact>
    Public Sub ListsTheProjectUnderItsFileName()
        Using Data As New DataFolder()
            Dim Search = NewProject("一覧案件")
            ' Single fails unless NewProject saved exactly one .txt under project; column 0 must
            ' show that file's name without .txt, and column 2 the title.
            Dim Saved = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt").Single()
            Assert.Equal({Path.GetFileNameWithoutExtension(Saved)}, Column(Search.DataGridView1, 0))
            Assert.Equal({"一覧案件"}, Column(Search.DataGridView1, 2))
        End Using
    End Sub

    <Fact>
    Public Sub CreateListsTheFolderSetAfterTheScreenOpened()
        Using Data As New DataFolder()
            ' With WDir removed while the search screen opens, the test expects the create button
            ' to read WDir again, so p_1, written after the screen opened, is listed.
            DataFolder.WriteKey("WDir", Nothing)
            Dim Search = OpenSearch()
            DataFolder.WriteKey("WDir", Data.Path)
            Data.WriteItem("p_1", "既存案件")
            Search.CreateButton.PerformClick()
            ' The create form is closed without saving, yet the grid is expected to list the
            ' folder that was set after the screen opened.
            Opened(Of CreateProject)().Close()
            Assert.Equal({"p_1"}, Column(Search.DataGridView1, 0))
        End Using
    End Sub

    <Fact>
    Public Sub CopyMakesANewProjectWithTheSameContent()
        Using Data As New DataFolder()
            Dim Search = NewProject("複写案件")
            ' A project whose attachment folder is gone is copied all the same.
            Directory.Delete(Path.Combine(Data.Path, "attached", Column(Search.DataGridView1, 0)(0)))
            PickRow(Search.DataGridView1, 0, Search.コピーToolStripMenuItem1)
            Assert.Equal(2, Search.DataGridView1.RowCount)
            Dim Files = Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt")
            ' Both files must have the same text, so the copy keeps every line of the original.
            Assert.Equal(File.ReadAllText(Files(0)), File.ReadAllText(Files(1)))
            ' Exactly one of the two files must start with p_, end with _ plus the fifth and sixth
            ' colon-separated parts of GetMac's text, and lack _1_.
            Dim Mac = Split(GetMac(), ":")
            Assert.Single(Files, Function(f) Path.GetFileName(f).StartsWith("p_") AndAlso f.EndsWith("_" & Mac(4) & Mac(5) & ".txt") AndAlso Not f.Contains("_1_"))
        End Using
    End Sub

    <Fact>
    Public Sub EditSavesTheFileAndAppendsToTheLog()
        Using Data As New DataFolder()
            Dim Search = NewProject("元の名前", Owner:="田中　花子")
            PickRow(Search.DataGridView1, 0, Search.ToolStripMenuItem1)
            Dim Item = Opened(Of CreateProject)()
            ' The edit form must first show what the saved file holds.
            Assert.Equal({"元の名前", "open", "田中　花子", "detail"}, {Item.ProjectText.Text, Item.StatusList.Text, Item.OwnerList.Text, Item.detail.Text})
            Item.ProjectText.Text = "新しい名前"
            Item.StatusList.Text = "close"
            Item.SaveButton.PerformClick()
            Dim Name = Column(Search.DataGridView1, 0)(0)
            ' The saved file's first two lines are the title and the status, in the layout
            ' WriteItem also writes.
            Assert.Equal({"新しい名前", "close"}, File.ReadAllLines(Path.Combine(Data.Path, "project", Name & ".txt")).Take(2))
            ' The log sits in the project's own folder under project, named after the project, and
            ' is read as Shift_JIS.
            Dim Log = File.ReadAllText(Path.Combine(Data.Path, "project", Name, Name & ".log"), Text.Encoding.GetEncoding("shift_jis"))
            Assert.Contains("新規案件「元の名前」が作成がされました。", Log)
            Assert.Contains("大分類「新しい名前」が変更されました。", Log)
        End Using
    End Sub

    <Fact>
    Public Sub TrashMovesTheProjectToItsBakFile()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "捨てる案件")
            ' Both items share a title, so only the file name in column 0 shows that row 1, and
            ' not row 0, went to the trash.
            Data.WriteItem("p_2", "捨てる案件")
            Dim Search = OpenSearch()
            Dim Saved = Path.Combine(Data.Path, "project", Column(Search.DataGridView1, 0)(1) & ".txt")
            Using Answers As New Modal(DialogResult.Yes)
                RightClickRow(Search.DataGridView1, 1, Search.削除ToolStripMenuItem)
                ' Exactly one dialog is expected: the trash confirmation, answered Yes.
                Assert.Equal({"ゴミ箱に移動してよろしいですか？"}, Answers.Texts)
            End Using
            Assert.False(File.Exists(Saved))
            Assert.True(File.Exists(Path.ChangeExtension(Saved, ".bak")))
            Assert.Equal(1, Search.DataGridView1.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub FiltersMatchStatusOwnerKeywordAndDueDate()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "設計", "open", "山田　太郎", Detail:="画面の仕様")
            Data.WriteItem("p_2", "製造", "close", "田中　花子", Detail:="帳票")
            ' Only p_3 is due after 2026-05-01, since WriteItem's default due date is 2026-04-10.
            Data.WriteItem("p_3", "試験", "open", "田中　花子", Due:=#2026-06-30#, Detail:="帳票")
            Dim Search = OpenSearch()
            Dim Titles = Function() Column(Search.DataGridView1, 2).OrderBy(Function(t) t).ToArray()
            Assert.Equal({"設計", "製造", "試験"}.OrderBy(Function(t) t), Titles())
            Search.StatusList1.Text = "open"
            Search.RefreshButton.PerformClick()
            Assert.Equal({"設計", "試験"}.OrderBy(Function(t) t), Titles())
            Search.OwnerList1.Text = "田中"
            Search.RefreshButton.PerformClick()
            Assert.Equal({"試験"}, Titles())
            Search.StatusList1.Text = ""
            ' With status cleared, 帳票 matches the details of p_2 and p_3, so the keyword is
            ' checked against the detail.
            Search.Keyword1.Text = "帳票"
            Search.RefreshButton.PerformClick()
            Assert.Equal({"製造", "試験"}.OrderBy(Function(t) t), Titles())
            ' 製造 appears only in p_2's title, so the keyword is checked against titles too.
            Search.Keyword1.Text = "製造"
            Search.RefreshButton.PerformClick()
            Assert.Equal({"製造"}, Titles())
            Search.Keyword1.Text = ""
            Search.OwnerList1.Text = ""
            ' End1 keeps items due on or before it: p_1 and p_2 (2026-04-10) stay, and p_3
            ' (2026-06-30) drops.
            Search.End1.Value = #2026-05-01#
            Search.RefreshButton.PerformClick()
            Assert.Equal({"設計", "製造"}.OrderBy(Function(t) t), Titles())
            ' The Delete key on a list that nothing passes does nothing.
            Search.Keyword1.Text = "該当なし"
            Search.RefreshButton.PerformClick()
            ' No row passes the filter, so the Delete key must leave all three files in place.
            PressDelete(Search.DataGridView1)
            Assert.Equal(3, Directory.GetFiles(Path.Combine(Data.Path, "project"), "*.txt").Length)
        End Using
    End Sub

    <Fact>
    Public Sub GanttDrawsOneColumnADayOrThreeAMonth()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "四月上旬", Start:=#2026-04-01#, Due:=#2026-04-10#)
            Data.WriteItem("p_2", "四月から五月", "close", Start:=#2026-04-15#, Due:=#2026-05-22#)
            Dim Search = OpenSearch()
            Search.ganttcheck.Checked = True
            Dim Grid = Search.DataGridView1
            ' Day columns run from 4/1 to 5/22: 30 April days plus 22 May days gives 52, after 9
            ' fixed columns.
            Assert.Equal(9 + 52, Grid.ColumnCount)
            Dim Row1 = Grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(2).Value = "四月上旬").Index
            Dim Bar = Enumerable.Range(9, 52).Where(Function(c) Grid(c, Row1).Value = "x").ToArray()
            ' 4/1 through 4/10 is ten days, so columns 9 to 18 carry the x.
            Assert.Equal(Enumerable.Range(9, 10), Bar)
            Assert.Equal(Color.Red, Grid(9, Row1).Style.BackColor)
            ' The first five characters of the header are the month/day followed by CRLF.
            Assert.Equal("4/1" & vbCrLf, Grid.Columns(9).HeaderText.Substring(0, 5))

            Search.RadioButton2.Checked = True
            ' In thirds of a month, April 1–10 through May 21–31 gives six columns, and column 14
            ' is May 21–31.
            Assert.Equal(9 + 6, Grid.ColumnCount)
            Assert.Equal("2026.5" & vbCrLf & "21-31", Grid.Columns(14).HeaderText)
            ' There are only rows 0 and 1, so the other item's row is 1 - Row1.
            Dim Row2 = 1 - Row1
            ' 4/15 to 5/22 falls in the thirds from April 11–20 (column 10) to May 21–31 (column
            ' 14), and the bar takes status.txt's Green for close.
            Assert.Equal({10, 11, 12, 13, 14}, Enumerable.Range(9, 6).Where(Function(c) Grid(c, Row2).Value = "x"))
            Assert.Equal(Color.Green, Grid(14, Row2).Style.BackColor)
        End Using
    End Sub
End Class
