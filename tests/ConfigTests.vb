Imports ps_lite

Public Class ConfigTests

    <Fact>
    Public Sub OwnerEditorSavesWhatTheGridHolds()
        Using Data As New DataFolder()
            OpenMain().Config.PerformClick()
            Opened(Of ConfigMenu)().ButtonOwner.PerformClick()
            Dim Editor = Opened(Of FormEditOwner)()
            ' The grid shows the owners already in owner.txt, followed by the blank new-entry row,
            ' which reads as an empty string.
            Assert.Equal({"山田　太郎", "田中　花子", ""}, Column(Editor.DataGridView1, 0))
            Editor.DataGridView1(0, 1).Value = "佐藤　一郎"
            Editor.SaveButton.PerformClick()
            ' The blank new-entry row is not written, so the file keeps two lines with the second
            ' one replaced.
            Assert.Equal({"山田　太郎", "佐藤　一郎"}, File.ReadAllLines(Path.Combine(Data.Path, "config", "owner.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub OwnerEditorOpenedWithoutADataFolderAsksForOneOnSave()
        Using Data As New DataFolder()
            ' With WDir cleared before the menu opens, the save has no folder to write to, and the
            ' only dialog expected is the request for one.
            DataFolder.WriteKey("WDir", Nothing)
            OpenMain().Config.PerformClick()
            Opened(Of ConfigMenu)().ButtonOwner.PerformClick()
            Using Answers As New Modal()
                Opened(Of FormEditOwner)().SaveButton.PerformClick()
                Assert.Equal({"データフォルダーを指定してください"}, Answers.Texts)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub StatusEditorSavesNamesAndColours()
        Using Data As New DataFolder()
            OpenMain().Config.PerformClick()
            Opened(Of ConfigMenu)().Button1.PerformClick()
            Dim Editor = Opened(Of EditStatus)()
            Dim Grid = Editor.DataGridView1
            ' Column 1 holds the colour names, and Take(2) leaves out the blank new-entry row.
            Assert.Equal({"Red", "Green"}, Column(Grid, 1).Take(2))
            Grid(0, 1).Value = "done"
            ' The user picks a colour from the cell's list.
            Grid.CurrentCell = Grid(1, 1)
            Grid.BeginEdit(True)
            ' The value goes through the combo box of the open edit, as a pick from its list
            ' would, so EndEdit commits it to the cell.
            DirectCast(Grid.EditingControl, ComboBox).SelectedItem = "Lime"
            Grid.EndEdit()
            ' A new row whose colour cell is opened and left saves as Red.
            Grid.Rows.Add("保留")
            Grid.CurrentCell = Grid(1, 2)
            Grid.BeginEdit(True)
            Grid.EndEdit()
            Editor.SaveButton.PerformClick()
            ' Each line is name, tab, colour in grid order, and the blank new-entry row is left
            ' out.
            Assert.Equal({"open" & vbTab & "Red", "done" & vbTab & "Lime", "保留" & vbTab & "Red"}, File.ReadAllLines(Path.Combine(Data.Path, "config", "status.txt")))
        End Using
    End Sub
End Class
