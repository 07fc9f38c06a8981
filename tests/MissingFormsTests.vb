Imports ps_lite

Public Class MissingFormsTests

    <Fact>
    Public Sub Form9EditsTheBookmarkList()
        Using Data As New DataFolder(), Marks As New BookmarkFile()
            Dim Main = OpenMain()
            Main.編集ToolStripMenuItem.PerformClick()
            ' The row added here is saved to bookmark.ini before 追加 appends to that file.
            Opened(Of Form9)().DataGridView1.Rows.Add("/srv/old")
            Opened(Of Form9)().SaveButton.PerformClick()
            ' 追加 appends the current data folder after the saved line.
            Main.追加ToolStripMenuItem.PerformClick()
            Main.編集ToolStripMenuItem.PerformClick()
            Dim Editor = Opened(Of Form9)()
            ' Take(2) drops the blank new-entry row.
            Assert.Equal({"/srv/old", Data.Path}, Column(Editor.DataGridView1, 0).Take(2))
            Editor.DataGridView1(0, 0).Value = "/srv/shared"
            Editor.SaveButton.PerformClick()
            ' The edited first line is written back and the appended folder is kept; the blank row
            ' is not written.
            Assert.Equal({"/srv/shared", Data.Path}, File.ReadAllLines(Marks.Path))
        End Using
    End Sub

    <Fact>
    Public Sub Form11StoresTheLicenceNumberThatMainMenuReadsBack()
        Using Data As New DataFolder(Serial:="3E6")
            Dim Main = OpenMain()
            Main.シリアルToolStripMenuItem.PerformClick()
            Dim Entry = Opened(Of Form11)()
            ' The entry form starts filled with the number already stored.
            Assert.Equal("3E6", Entry.TextBox1.Text)
            Entry.TextBox1.Text = "3E7"
            Entry.SaveButton.PerformClick()
            Main.Close()
            ' Reopening MainMenu reads the new number; 3E7 is 999, not a multiple of 997 either,
            ' so TextBox2 still reports none entered.
            Assert.Equal("ライセンス番号未入力", OpenMain().TextBox2.Text)
            Using Key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ps_lite\Serial")
                Assert.Equal("3E7", Key.GetValue("string"))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheProductAndVersion()
        Using Data As New DataFolder()
            OpenMain().バージョン情報ToolStripMenuItem1.PerformClick()
            Dim About = Opened(Of help)()
            Assert.Equal("楽シェア", About.Label1.Text)
            ' Label2 must contain the assembly's version, set when the form loads.
            Assert.Contains(GetType(MainMenu).Assembly.GetName().Version.ToString(), About.Label2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LogformShowsTheProjectsChangeLog()
        Using Data As New DataFolder()
            Dim Search = NewProject("ログ案件")
            PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
            Opened(Of FormGantt)().ログ表示ToolStripMenuItem.PerformClick()
            ' Creating the project appends this line to its log, and logform reads that log from
            ' the project folder.
            Assert.Contains("新規案件「ログ案件」が作成がされました。", Opened(Of logform)().TextBox1.Text)
        End Using
    End Sub
End Class
