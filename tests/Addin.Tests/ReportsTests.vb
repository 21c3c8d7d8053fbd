Imports System.IO
Imports C1.Win.C1FlexGrid
Imports MsProjectTool2007Addin

''' <summary>
''' Reports: report columns picked per area, ordered, saved as layouts beside the add-in
''' (here a temporary folder), listed, loaded, deleted, and shown.
''' </summary>
Public Class ReportsTests
    Private Function OpenReports() As Reports
        ResetSettings()
        NewMsp()
        ' Each run gets its own empty folder under the temp path, so saved layouts from other runs
        ' never show up in the report list and the Finally block can delete everything at once.
        GlobalData.AppPath = Path.Combine(Path.GetTempPath(), "reports-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(GlobalData.AppPath)
        Dim f As New Reports
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' The area index picks the group (here 0 shows up as "Project" and 2 as "Tasks"), and
    ''' MoveToRight then appends the selected field as a new layout row.
    ''' </summary>
    Private Sub Add(ByVal f As Reports, ByVal area As Integer, ByVal field As String)
        f.AreaBox.SelectedIndex = area
        f.GroupListBox.SelectedItem = field
        f.MoveToRight()
    End Sub

    ' The layout's rows as "Area/Field", read from the grid.
    Private Function Layout(ByVal f As Reports) As String()
        Dim g = FindControls(Of C1FlexGrid)(f).Single(Function(x) x.Name = "C1FlexReport")
        ' Data rows start at 1 because row 0 is the grid's header. Column 1 holds the area and
        ' column 2 the field.
        Return Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, 1)) & "/" & CStr(g(r, 2))).ToArray()
    End Function

    <Fact>
    Public Sub ColumnsAreAddedOrderedDeletedAndLayoutsSavedListedLoadedDeleted()
        Dim f = OpenReports()
        Try
            ' with no report saved, Delete has nothing to delete
            Assert.Empty(Answering(Sub() f.Button2.PerformClick()))
            f.TabControl1.SelectedTab = f.TabPage1
            Add(f, 0, "Name")
            Add(f, 2, "Start")
            ' Adding Tasks/Start a second time is refused silently: the layout below still holds
            ' it only once.
            Add(f, 2, "Start")
            Add(f, 0, "Author")
            Assert.Equal({"Project/Name", "Tasks/Start", "Project/Author"}, Layout(f))
            Dim g = FindControls(Of C1FlexGrid)(f).Single(Function(x) x.Name = "C1FlexReport")
            ' a From date typed into the grid (Enter ends the edit) outlives the grid's rebuilds
            g.StartEditing(2, 5)
            Dim editor = FindControls(Of TextBox)(g).Single()
            editor.Text = "11/09/2026"
            ' OnKeyDown is protected, so reflection raises it on the cell editor to commit the
            ' edit the way a real Enter key would.
            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(editor, {New KeyEventArgs(Keys.Enter)})
            ' Starting an edit on row 3 makes Project/Author the current row, which moveup and
            ' Movedown then act on.
            g.StartEditing(3, 7)
            f.moveup.PerformClick()
            Assert.Equal({"Project/Name", "Project/Author", "Tasks/Start"}, Layout(f))
            f.Movedown.PerformClick()
            Assert.Equal({"Project/Name", "Tasks/Start", "Project/Author"}, Layout(f))
            ' The date typed earlier must still be in row 2 after the grid was reordered twice.
            Assert.Equal("11/09/2026", g(2, 5))
            ' Button3 removes the current row, which is still Author after moving down, leaving
            ' two rows.
            f.Button3.PerformClick()
            Assert.Equal({"Project/Name", "Tasks/Start"}, Layout(f))
            ' Two rows plus these four give six, the limit the next Add runs into.
            For Each field In {"Finish", "Work", "Duration", "Notes"}
                Add(f, 2, field)
            Next
            ' The seventh field is refused with a message box, answered "OK", and the layout stays
            ' at six rows.
            Dim seen = Answering(Sub() Add(f, 2, "Cost"), "OK")
            Assert.Equal("Max 6 project fields can be added into the report", seen.Single().Text)
            Assert.Equal(6, Layout(f).Length)

            f.ReportName.Text = "Weekly"
            Answering(Sub() f.btnSave.PerformClick(), "OK")
            ' The saved layout appears in the list as its name followed by a dot.
            Assert.Equal("Weekly.", f.ReportList.Rows(0).Cells(0).Value)
            Dim saved = Layout(f)
            ' Row 1 is deleted so that loading the saved layout has something to restore.
            g.StartEditing(1, 7)
            f.Button3.PerformClick()
            Assert.Equal(5, Layout(f).Length)
            f.TabControl1.SelectedTab = f.TabPage2
            f.ReportList.Rows(0).Selected = True
            f.loadReportFile.PerformClick()
            Assert.Equal(saved, Layout(f))
            f.TabControl1.SelectedTab = f.TabPage2
            ' Delete asks for confirmation and, answered "Yes", removes both the list entry and
            ' the layout file on disk.
            Answering(Sub() f.Button2.PerformClick(), "Yes")
            Assert.Equal(0, f.ReportList.Rows.Count)
            Assert.Empty(Directory.GetFiles(GlobalData.AppPath))
        Finally
            f.Close()
            ' The folder is removed recursively even if the test failed part way.
            Directory.Delete(GlobalData.AppPath, True)
        End Try
    End Sub

    <Fact>
    Public Sub ShowGivesARowPerTaskWithTheColumnsValues()
        Dim f = OpenReports()
        Try
            Add(f, 2, "Name")
            Add(f, 2, "Start")
            Dim table As DataTable = Nothing
            Dim headers As String() = Nothing
            ' The handler receives the report form, takes its grid's DataTable and visible
            ' headers, and closes the form so Answering can return.
            Dim seen = Answering(Sub() f.Button1.PerformClick(),
                                 New Action(Of Form)(Sub(v)
                                                         Dim grid = FindControls(Of DataGridView)(v).Single()
                                                         table = CType(grid.DataSource, DataTable)
                                                         headers = grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray()
                                                         v.Close()
                                                     End Sub))
            ' The test expects this exact title on the single window the report opens.
            Assert.Equal("illigal.rdlc", seen.Single().Title)
            Assert.Equal({"Name", "Start"}, headers)
            Dim tasks = GlobalData.objmsp.CurrProject.ActiveProject.Tasks
            ' The table has one row for each task of the active project.
            Assert.Equal(tasks.Count, table.Rows.Count)
            For i = 1 To tasks.Count
                ' Project tasks are indexed from 1 and table rows from 0. Start is compared as
                ' text.
                Assert.Equal({tasks(i).Name, CStr(tasks(i).Start)}, {CStr(table.Rows(i - 1)("Column1")), CStr(table.Rows(i - 1)("Column2"))})
            Next
            ' The table has a third column that no picked field fills, so its cells stay null.
            Assert.True(table.Rows(0).IsNull("Column3"))
        Finally
            f.Close()
        End Try
    End Sub
End Class
