Imports System.IO
Imports C1.Win.C1FlexGrid
Imports MsProjectTool2007Addin

''' <summary>
''' Scan Project, opened directly behind the licence with the sample project active and
''' connected to the stand-in server: Design's actuals match the approved timesheet, Build's don't.
''' </summary>
Public Class ScanTests
    ' Scan grid columns with all four filters on: 1 name, 3 status, 4 select, 6 PWA work, 8 task Act. Work.
    Private Function OpenScan(ByVal filter As String, Optional ByVal projectFile As String = Nothing) As Scan
        ' The filter must be stored before the Scan form is created, because the form reads its
        ' checkboxes from the settings.
        Connect()
        AddinSettings.ScanFilter = filter
        Dim m = NewMsp()
        ' With a file given, the host's current project is replaced by one opened from that file.
        If projectFile IsNot Nothing Then m.CurrProject = New Microsoft.Office.Interop.MSProject.Application(projectFile)
        Dim f As New Scan
        f.Show()
        Return f
    End Function

    Private Function Grid(ByVal f As Scan, ByVal name As String) As C1FlexGrid
        Return FindControls(Of C1FlexGrid)(f).Single(Function(g) g.Name = name)
    End Function

    Private Function RowOf(ByVal g As C1FlexGrid, ByVal col As Integer, ByVal text As String, Optional ByVal col2 As Integer = 0, Optional ByVal text2 As Object = Nothing) As Integer
        ' The search starts below the fixed header rows. When text2 is given, the row must also
        ' match it in col2. Without a match the result is -1.
        For r = g.Rows.Fixed To g.Rows.Count - 1
            If CStr(g(r, col)) = text AndAlso (text2 Is Nothing OrElse CStr(g(r, col2)) = CStr(text2)) Then Return r
        Next
        Return -1
    End Function

    Private Function Note(ByVal g As C1FlexGrid, ByVal r As Integer, ByVal c As Integer) As String
        ' Notes live as CellNote objects in the cell's UserData. A cell without one yields
        ' Nothing.
        Dim n = TryCast(g.GetCellRange(r, c).UserData, CellNote)
        Return If(n Is Nothing, Nothing, n.NoteText)
    End Function

    <Fact>
    Public Sub ScanMarksTasksWhoseActualsDifferFromApprovedHours()
        Dim f = OpenScan("1111")
        Try
            f.btnScan.PerformClick()
            Dim g = Grid(f, "C1FlexGridScan")
            ' The grid has two header rows, one project row and five task rows.
            Assert.Equal(2 + 1 + 5, g.Rows.Count)
            Assert.Equal("Website Relaunch", g(2, 1))
            Assert.Contains("Project Manager:Anna Berg", Note(g, 2, 3))
            Dim design = RowOf(g, 1, "Design"), build = RowOf(g, 1, "Build")
            ' Design's PWA hours (column 6) and actual work (column 8) are both 40, so it gets no
            ' note.
            Assert.Equal({40.0, 40.0}, {CDbl(g(design, 6)), CDbl(g(design, 8))})
            Assert.Null(Note(g, design, 3))
            ' Build has 32 PWA hours against 24 actual hours, which raises the difference note.
            Assert.Equal({32.0, 24.0}, {CDbl(g(build, 6)), CDbl(g(build, 8))})
            Assert.Contains("There is a difference between Act. Work and PWA hours.", Note(g, build, 3))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DetailOfBuildThenCopyPwaHoursToActualsAndSave()
        ' The test works on a copy, so saving actual work never changes the sample file.
        Dim file = Path.GetTempFileName()
        IO.File.Copy(SampleProjectFile, file, True)
        Dim f = OpenScan("1100", file)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' a locale whose dates read "2026. 11. 09. 0:00:00"
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("hu-HU")
        Try
            f.btnScan.PerformClick()
            Dim g = Grid(f, "C1FlexGridScan")
            ' Ticks the row's Select box as a user does (toggled, BeforeEdit and AfterEdit raised).
            g.StartEditing(RowOf(g, 1, "Build"), 4)
            Answering(Sub() f.btnScanDetai.PerformClick())
            Dim d = Grid(f, "C1FlexGridDetail")
            ' Column 4 is the row's label, 7 its total; Build's week starts at column 8 (Mon 11-09).
            Dim pwa = RowOf(d, 4, "PWA", 1, "Carl Moe")
            Assert.Equal(32.0, CDbl(d(pwa, 7)))
            ' Columns 8 and 11 are Monday and Thursday of Build's week, each carrying 8 PWA hours.
            Assert.Equal({8.0, 8.0}, {CDbl(d(pwa, 8)), CDbl(d(pwa, 11))})
            Assert.Equal(24.0, CDbl(d(RowOf(d, 4, "Act. Work", 1, "Carl Moe"), 7)))

            ' Three dialogs are answered in turn: two confirmations and the final notice.
            Dim seen = Answering(Sub() f.btnCopyToact.PerformClick(), "Yes", "Yes", "OK")
            Assert.Equal("Saved..", seen.Last().Text)
            ' The detail grid is looked up by name again so the checks read the grid the form now
            ' holds.
            d = Grid(f, "C1FlexGridDetail")
            Dim act = RowOf(d, 4, "Act. Work", 1, "Carl Moe")
            Assert.Equal({32.0, 8.0}, {CDbl(d(act, 7)), CDbl(d(act, 11))})
            ' The saved file is reopened independently. Task 3 is Build, and its ActualWork is
            ' stored in minutes, so 32 hours is 1920.
            Dim saved = New Microsoft.Office.Interop.MSProject.Application(file).ActiveProject.Tasks(3)
            Assert.Equal(32.0 * 60, CDbl(saved.ActualWork))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            f.Close()
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub PwaHoursNotReadAreNotComparedWithTheTasks()
        ' a task not yet on the server, and overtime on Build, which PWA is asked about only with the work filters on
        Dim file = Path.GetTempFileName()
        ' The sample is altered in two ways: a new task "Local" with UniqueID 6, and 2 hours of
        ' overtime on Build's first assignment day.
        Dim x = XDocument.Load(SampleProjectFile)
        x.Root.Add(New XElement("Task", New XAttribute("UniqueID", 6), New XAttribute("Guid", Guid.NewGuid()), New XAttribute("Name", "Local"),
                                New XAttribute("Start", "2026-11-16T08:00:00"), New XAttribute("Finish", "2026-11-16T17:00:00")))
        x.Root.Elements("Task").Single(Function(t) CStr(t.Attribute("Name")) = "Build").Element("Assignment").Element("Day").Add(
            New XAttribute("ActualOvertimeWork", 2), New XAttribute("ActualOvertimeWorkProtected", 2))
        x.Save(file)
        Try
            ' "Local" is scanned with only the work filters on, and Build with only the overtime
            ' filters on. In neither case should PWA hours be compared, so neither row gets a
            ' note.
            For Each scanned In {New With {.Filter = "1100", .Task = "Local"}, New With {.Filter = "0011", .Task = "Build"}}
                Dim f = OpenScan(scanned.Filter, file)
                f.btnScan.PerformClick()
                Dim g = Grid(f, "C1FlexGridScan")
                Assert.Null(Note(g, RowOf(g, 1, scanned.Task), 3))
                ' Each pass closes its own form before the next OpenScan replaces the host
                ' project.
                f.Close()
            Next
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub FiltersAreSavedAndRestored()
        Dim f = OpenScan("1100")
        ' "1100" turns on the first two boxes, so chbawp is checked and chbaowp is not.
        Assert.True(f.chbawp.Checked)
        Assert.False(f.chbaowp.Checked)
        f.chbaw.Checked = False
        f.chbaowp.Checked = True
        f.Close()
        ' Closing the form writes the filter back. Only two boxes were set by the test, yet all
        ' four positions have flipped from "1100".
        Assert.Equal("0011", AddinSettings.ScanFilter)
        ' A fresh form that was not given a filter must rebuild all four boxes from the saved
        ' "0011".
        Dim f2 As New Scan
        f2.Show()
        Assert.Equal({False, False, True, True}, {f2.chbaw.Checked, f2.chbawp.Checked, f2.chbaow.Checked, f2.chbaowp.Checked})
        f2.Close()
    End Sub
End Class
