Imports Microsoft.Win32

''' <summary>
''' The test seeds the bookmark file itself, one folder per line, the same format Form9 writes,
''' before the main menu opens.
''' </summary>
Public Class BookmarkTests

    <Fact>
    Public Sub BookmarksOfAnEarlierRunAreListedWithNoLicenceNumberAndPickingOneSwitchesTheDataFolder()
        Using Data As New DataFolder(), Marks As New BookmarkFile()
            ' Written in an earlier run, by 追加 or Form9.
            Directory.CreateDirectory(Path.GetDirectoryName(Marks.Path))
            File.WriteAllLines(Marks.Path, {Data.Path, "/srv/shared"})
            Dim Main = OpenMain()
            ' The items are read only after the menu is clicked, so they reflect the file as it
            ' stands at that moment.
            Main.ブックマークToolStripMenuItem.PerformClick()
            Dim Items = Main.ブックマークToolStripMenuItem.DropDownItems
            ' Skip(3) passes over the menu's three fixed entries, so only the bookmarks are
            ' compared, in file order.
            Assert.Equal({Data.Path, "/srv/shared"}, Items.Cast(Of ToolStripItem)().Skip(3).Select(Function(i) i.Text))
            ' Index 4 is the second bookmark, /srv/shared: the three fixed entries come first and
            ' Data.Path sits at index 3.
            Items(4).PerformClick()
            Assert.Equal("/srv/shared", Main.TextBox1.Text)
            ' Picking a bookmark must also store the folder under WDir, not just show it in
            ' TextBox1.
            Using Key = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir")
                Assert.Equal("/srv/shared", Key.GetValue("string"))
            End Using
        End Using
    End Sub
End Class
