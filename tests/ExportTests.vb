Imports ps_lite

Public Class ExportTests

    <Fact>
    Public Sub EachScreenExportsItsRowsFromTheLevelColumnInShiftJis()
        Using Data As New DataFolder()
            Data.WriteItem("p_1", "案件")
            ' Each screen's save menu writes to the path given to its save dialog, named after the
            ' form so that the three files differ.
            Dim Export = Sub(Screen As Form, Item As ToolStripMenuItem)
                             Dim Target = Path.Combine(Data.Path, Screen.Name & ".txt")
                             Using Answers As New Modal(Target)
                                 Item.PerformClick()
                             End Using
                             ' Code page 932 is Shift_JIS, so the headers only match if the file
                             ' was written in that encoding.
                             Dim Lines = File.ReadAllLines(Target, Text.Encoding.GetEncoding(932))
                             ' Every field is double-quoted and tab-separated, with the level
                             ' column first.
                             Assert.StartsWith("""分類""" & vbTab & """タイトル""" & vbTab, Lines(0))
                             Assert.StartsWith("""大""" & vbTab & """案件""" & vbTab, Lines(1))
                         End Sub
            Dim Search = OpenSearch()
            Export(Search, Search.保存ToolStripMenuItem)
            PickRow(Search.DataGridView1, 0, Search.選択ToolStripMenuItem1)
            Dim View = Opened(Of FormGantt)()
            Export(View, View.保存ToolStripMenuItem)
            ' Form8, the list of every item, is reached from the main menu's Button3.
            OpenMain().Button3.PerformClick()
            Dim All = Opened(Of Form8)()
            Export(All, All.保存ToolStripMenuItem)
        End Using
    End Sub
End Class
