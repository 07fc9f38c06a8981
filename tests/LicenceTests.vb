Imports ps_lite

''' <summary>
''' The licence checks, with numbers that fail MainMenu's check (3E6 is 998, not a multiple of 997).
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub TheSameNumberUnderAnotherPcIdRefusesBothSearchScreens()
        Using Data As New DataFolder(Serial:="3E6")
            Dim Mac = Split(GetMac(), ":")
            ' An id ends in the licence number and the last two MAC pairs, so this item counts as
            ' made with 3E6 on this PC.
            Data.WriteItem("p_20261201_000000_3E6_" & Mac(4) & Mac(5), "この PC")
            OpenMain().Button2.PerformClick()
            ' With only this PC's item under the stored number, the search screen opens.
            Assert.Single(Application.OpenForms.OfType(Of SearchProject)())
            Opened(Of MainMenu)().Close()
            Opened(Of SearchProject)().Close()

            ' This item has the same number 3E6 but PC id ZZZZ, which no hexadecimal MAC pair can
            ' form.
            Data.WriteItem("p_20261201_000000_3E6_ZZZZ", "別の PC")
            Using Answers As New Modal()
                Dim Main = OpenMain()
                Main.Button2.PerformClick()
                ' The mismatch is reported once at start; then Button2 and Button3 each show the
                ' same refusal and open nothing.
                Main.Button3.PerformClick()
                Assert.Equal({"ライセンス番号:3E6 が違うPCID:ZZZZで見つかりました。" & vbCrLf & "PCごとに別のライセンス番号が必要です",
                              "ライセンス番号がほかのPCで使われています。", "ライセンス番号がほかのPCで使われています。"}, Answers.Texts)
            End Using
            Assert.Empty(Application.OpenForms.OfType(Of SearchProject)())
            Assert.Empty(Application.OpenForms.OfType(Of Form8)())
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAValidNumberAThirdProjectIsRefused()
        Using Data As New DataFolder(Serial:="3E6")
            Data.WriteItem("p_1", "一つ目")
            ' Two projects are the most allowed without a valid number.
            Data.WriteItem("p_2", "二つ目")
            Dim Search = OpenSearch()
            Using Answers As New Modal()
                PickRow(Search.DataGridView1, 0, Search.ToolStripMenuItem1)
                ' Opening an existing project for editing shows no message while there are only
                ' two.
                Assert.Empty(Answers.Texts)
                Search.CreateButton.PerformClick()
                Assert.Equal({"プロジェクト数が2つ以上です。ライセンス番号を入力してください"}, Answers.Texts)
                ' The refused new project is still shown, but its detail is read-only.
                Assert.True(Opened(Of CreateProject)().detail.ReadOnly)
                Data.WriteItem("p_3", "三つ目")
                ' With a third project present even editing the first is refused, which adds one
                ' message.
                PickRow(Search.DataGridView1, 0, Search.ToolStripMenuItem1)
                Assert.Equal(2, Answers.Texts.Count)
            End Using
        End Using
    End Sub
End Class
