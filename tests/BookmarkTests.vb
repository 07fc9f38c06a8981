Imports Microsoft.Win32

Public Class BookmarkTests

    <Fact>
    Public Sub AddedBookmarksAreListedAndPickingOneSwitchesTheDataFolder()
        Using Data As New DataFolder(), Marks As New BookmarkFile()
            Dim Main = OpenMain()
            Main.追加ToolStripMenuItem.PerformClick()
            Assert.Equal({Data.Path}, File.ReadAllLines(Marks.Path))
            Main.ブックマークToolStripMenuItem.PerformClick()
            ' The list is edited (as Form9 saves it) after the menu was first opened.
            File.AppendAllLines(Marks.Path, {"/srv/shared"})
            Main.ブックマークToolStripMenuItem.PerformClick()
            Dim Items = Main.ブックマークToolStripMenuItem.DropDownItems
            Assert.Equal({Data.Path, "/srv/shared"}, Items.Cast(Of ToolStripItem)().Skip(3).Select(Function(i) i.Text))
            Items(4).PerformClick()
            Assert.Equal("/srv/shared", Main.TextBox1.Text)
            Using Key = Registry.CurrentUser.OpenSubKey("Software\ps_lite\WDir")
                Assert.Equal("/srv/shared", Key.GetValue("string"))
            End Using
        End Using
    End Sub
End Class
