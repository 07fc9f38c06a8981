Imports ps_lite

Public Class ConfigTests

    <Fact>
    Public Sub OwnerEditorSavesWhatTheGridHolds()
        Using Data As New DataFolder()
            OpenMain().Config.PerformClick()
            Opened(Of ConfigMenu)().ButtonOwner.PerformClick()
            Dim Editor = Opened(Of FormEditOwner)()
            Assert.Equal({"山田　太郎", "田中　花子", ""}, Column(Editor.DataGridView1, 0))
            Editor.DataGridView1(0, 1).Value = "佐藤　一郎"
            Editor.SaveButton.PerformClick()
            Assert.Equal({"山田　太郎", "佐藤　一郎"}, File.ReadAllLines(Path.Combine(Data.Path, "config", "owner.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub StatusEditorSavesNamesAndColours()
        Using Data As New DataFolder()
            OpenMain().Config.PerformClick()
            Opened(Of ConfigMenu)().Button1.PerformClick()
            Dim Editor = Opened(Of EditStatus)()
            Assert.Equal({"0", "4"}, Column(Editor.DataGridView1, 1).Take(2))
            Editor.DataGridView1(0, 1).Value = "done"
            Editor.DataGridView1(1, 1).Value = 3
            Editor.SaveButton.PerformClick()
            Assert.Equal({"open" & vbTab & "Red", "done" & vbTab & "Lime"}, File.ReadAllLines(Path.Combine(Data.Path, "config", "status.txt")))
        End Using
    End Sub
End Class
