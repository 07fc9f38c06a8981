Imports System.Reflection
Imports ps_lite

''' <summary>
''' Drives the program the way a user does: MainMenu and the forms it opens, their buttons and
''' menu items.
''' </summary>
Public Module Program

    Public Function OpenMain() As MainMenu
        Dim Main = Global.ps_lite.My.MyProject.Forms.MainMenu
        Main.Show()
        Return Main
    End Function

    Public Function OpenSearch() As SearchProject
        OpenMain().Button2.PerformClick()
        Return Opened(Of SearchProject)()
    End Function

    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Fills in the CreateProject form a handler just opened and saves it.
    ''' </summary>
    Public Sub SaveItem(Title As String, Optional Status As String = "open", Optional Owner As String = "山田　太郎",
                        Optional Start As Date = #2026-12-01#, Optional Due As Date = #2026-12-10#, Optional Detail As String = "detail")
        Dim Item = Opened(Of CreateProject)()
        For Each Box In {Item.ProjectText, Item.TaskText, Item.ActionText}
            If Not Box.ReadOnly Then Box.Text = Title
        Next
        Item.StatusList.Text = Status
        Item.OwnerList.Text = Owner
        Item.StartDate.Value = Start
        Item.EndDate.Value = Due
        Item.detail.Text = Detail
        Item.SaveButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Makes a project through 案件検索 > 案件作成, as a user does, and returns the search screen
    ''' refreshed. Item names carry the time to the second, so each new item waits for the next.
    ''' </summary>
    Public Function NewProject(Title As String, Optional Status As String = "open", Optional Owner As String = "山田　太郎",
                               Optional Start As Date = #2026-12-01#, Optional Due As Date = #2026-12-10#) As SearchProject
        Dim Search = OpenSearch()
        NextSecond()
        Search.CreateButton.PerformClick()
        SaveItem(Title, Status, Owner, Start, Due)
        Search.RefreshButton.PerformClick()
        Return Search
    End Function

    Public Sub NextSecond()
        Dim Now = Date.Now
        Threading.Thread.Sleep(1000 - Now.Millisecond)
    End Sub

    ''' <summary>
    ''' Makes the row current, as a click on it does, and picks the menu item.
    ''' </summary>
    Public Sub PickRow(Grid As DataGridView, Row As Integer, Item As ToolStripMenuItem)
        Grid.CurrentCell = Grid(3, Row)
        Item.PerformClick()
    End Sub

    ''' <summary>
    ''' Right-clicks the row, as a user does, and picks the item from the menu that opens.
    ''' </summary>
    Public Sub RightClickRow(Grid As DataGridView, Row As Integer, Item As ToolStripMenuItem)
        Dim Click As New DataGridViewCellMouseEventArgs(3, Row, 0, 0, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {Click})
        Item.PerformClick()
    End Sub

    Public Sub PressDelete(Grid As DataGridView)
        GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New KeyEventArgs(Keys.Delete)})
    End Sub

    ''' <summary>
    ''' The files below Folder that this process holds open, as /proc lists them.
    ''' </summary>
    Public Function OpenFiles(Folder As String) As String()
        Dim Listing = Diagnostics.Process.Start(New ProcessStartInfo("ls", "-l /proc/" & Diagnostics.Process.GetCurrentProcess().Id & "/fd") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return Listing.StandardOutput.ReadToEnd().Split(vbLf).Where(Function(l) l.Contains(Folder)).ToArray()
    End Function

    ''' <summary>
    ''' The grid's rows, their first columns joined with commas, in order: the files are listed in
    ''' the order the file system gives.
    ''' </summary>
    Public Function SortedRows(Grid As DataGridView, Columns As Integer) As String()
        Return Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join(",", Enumerable.Range(0, Columns).Select(Function(c) r.Cells(c).Value))).OrderBy(Function(r) r).ToArray()
    End Function

    Public Function Column(Grid As DataGridView, Index As Integer) As List(Of String)
        Return Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(Index).Value)).ToList()
    End Function
End Module
