Imports System.Drawing
Imports System.Reflection
Imports MsProjectTool2007Addin

''' <summary>Smart Open (OpenSmart) on the stand-in server's sample projects, opened directly (the menu stops at the licence).</summary>
Public Class OpenSmartTests
    ''' <summary>
    ''' Runs before each test: logs in to the test server and clears the shared project cache so the
    ''' dialog's first load reads the server.
    ''' </summary>
    Public Sub New()
        Connect()
        GlobalData.allprojects = Nothing ' the dialog's first load reuses this cache
    End Sub

    ''' <summary>
    ''' Shown through Answering so a message box during loading is cancelled instead of blocking the
    ''' test.
    ''' </summary>
    Private Function Opened() As OpenSmart
        Dim f As New OpenSmart
        Answering(Sub() f.Show())
        Return f
    End Function

    ''' <summary>
    ''' Column 1 of the project grid holds the project name.
    ''' </summary>
    Private Function Names(f As OpenSmart) As List(Of String)
        Return f.dgProjList.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToList()
    End Function

    ''' <summary>
    ''' Single fails when no row, or more than one, has that name.
    ''' </summary>
    Private Function Row(f As OpenSmart, name As String) As DataGridViewRow
        Return f.dgProjList.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = name)
    End Function

    ''' <summary>
    ''' Column 5 is the tick column that the action buttons work on.
    ''' </summary>
    Private Sub Tick(f As OpenSmart, name As String)
        Row(f, name).Cells(5).Value = True
    End Sub

    ''' <summary>Answers an input box with text.</summary>
    Private Function Typing(text As String) As Action(Of Form)
        ' Puts text into the dialog's first text box and presses OK.
        Return Sub(d)
                   FindControls(Of TextBox)(d).First().Text = text
                   Press(d, "OK")
               End Sub
    End Function

    <Fact>
    Public Sub ListsWithFiltersSearchAndRefresh()
        Using f = Opened()
            ' Sorted because the grid's own order is not what is checked.
            Assert.Equal({"Data Migration", "Office Move", "Website Relaunch"}, Names(f).OrderBy(Function(n) n))
            ' Column 2 holds the workspace URL, 3 the project type, 4 who has it checked out.
            Dim om = Row(f, "Office Move")
            Assert.EndsWith("/sites/OfficeMove", CStr(om.Cells(2).Value))
            Assert.Equal("Regular Project", om.Cells(3).Value)
            Assert.Equal("Bo Lund", om.Cells(4).Value)
            ' A checked-out project is shown gray; one not checked out is not.
            Assert.Equal(Color.Gray, om.DefaultCellStyle.ForeColor)
            Assert.NotEqual(Color.Gray, Row(f, "Website Relaunch").DefaultCellStyle.ForeColor)
            ' The first entry of pmList is skipped; the rest come from the projects' data.
            Assert.Equal({"Anna Berg", "Carl Moe"}, f.pmList.Items.Cast(Of String).Skip(1).OrderBy(Function(n) n))

            ' CheckedOut index 1 keeps only checked-out projects and index 2 only the others;
            ' Button1 and Button9 both apply the filter.
            f.CheckedOut.SelectedIndex = 1 : f.Button1.PerformClick()
            Assert.Equal({"Office Move"}, Names(f))
            f.CheckedOut.SelectedIndex = 2 : f.Button9.PerformClick()
            Assert.DoesNotContain("Office Move", Names(f))
            f.CheckedOut.SelectedIndex = 0 : f.pmList.SelectedItem = "Carl Moe" : f.Button1.PerformClick()
            Assert.Equal({"Office Move"}, Names(f))
            ' "MIGR" still finds Data Migration, so the search ignores case.
            f.pmList.SelectedIndex = 0 : f.searchbox.Text = "MIGR" : f.Button1.PerformClick()
            Assert.Equal({"Data Migration"}, Names(f))
            ' signed out (a failed login), the refresh tells the server's refusal
            AddinSettings.ProjectPassword = "wrong"
            Assert.False(general.login())
            Dim seen = Answering(Sub() f.Button1.PerformClick(), "OK")
            Assert.StartsWith("OpenSmart:loadProject:Error:", seen.Single().Text)
            Assert.Equal(Cursors.Default, f.Cursor)
        End Using
    End Sub

    <Fact>
    Public Sub OpenAnswersYesWithTheNameTheHostOpens()
        Dim m = NewMsp()
        Dim f As New OpenSmart
        Dim result As DialogResult
        Answering(Sub() result = f.ShowDialog(), CType(Sub(d As Form)
                                                            f.dgProjList.CurrentCell = Row(f, "Website Relaunch").Cells(1)
                                                            f.open.PerformClick()
                                                        End Sub, Action(Of Form)))
        Assert.Equal(DialogResult.Yes, result)
        Assert.Equal("Website Relaunch", f.OpenProjectName)
        ' what Msp.openSmart does with a Yes
        Assert.True(m.CurrProject.FileOpen("<>\" & f.OpenProjectName))
    End Sub

    <Fact>
    Public Sub ChecksOutAndInAndNamesWhatWasRefused()
        ' Logged in as another user, so that user's checkouts are told apart from the existing
        ' one.
        AddinSettings.ProjectUserName = "bo"
        Assert.True(general.login())
        Using f = Opened()
            Tick(f, "Data Migration") : Tick(f, "Office Move")
            ' Yes confirms, the first OK answers the success message, the last the list of
            ' projects already checked out by someone else.
            Dim seen = Answering(Sub() f.Button3.PerformClick(), "Yes", "OK", "OK")
            Assert.Equal("Selected project(s) successfully checked out by: bo", seen(1).Text)
            Assert.Contains("could not be checkedout", seen.Last().Text)
            Assert.Contains("Office Move", seen.Last().Text)
            ' After checkout the row shows the user's full name and turns gray.
            Assert.Equal("Bo Lund", Row(f, "Data Migration").Cells(4).Value)
            Assert.Equal(Color.Gray, Row(f, "Data Migration").DefaultCellStyle.ForeColor)

            Tick(f, "Data Migration")
            ' Check in clears the checked-out column and the gray color.
            seen = Answering(Sub() f.Button2.PerformClick(), "Yes", "OK")
            Assert.Equal("Selected project(s) successfully checked in.", seen.Last().Text)
            Assert.Equal("", Row(f, "Data Migration").Cells(4).Value)
            Assert.NotEqual(Color.Gray, Row(f, "Data Migration").DefaultCellStyle.ForeColor)
        End Using
    End Sub

    ''' <summary>
    ''' A cancelled input box changes nothing; renaming back at the end keeps the name for the later
    ''' tests.
    ''' </summary>
    <Fact>
    Public Sub RenamesAndAnEmptyAnswerChangesNothing()
        Using f = Opened()
            Tick(f, "Data Migration")
            Answering(Sub() f.Button7.PerformClick(), "Cancel")
            Assert.Contains("Data Migration", Names(f))
            Answering(Sub() f.Button7.PerformClick(), Typing("Data Move"))
            Assert.Contains("Data Move", Names(f))
            Assert.DoesNotContain("Data Migration", Names(f))
            Tick(f, "Data Move")
            Answering(Sub() f.Button7.PerformClick(), Typing("Data Migration"))
            Assert.Contains("Data Migration", Names(f))
        End Using
    End Sub

    ''' <summary>Answers the DeleteProject dialog with the draft and workspace choices.</summary>
    Private Function Deleting(draft As Boolean, wss As Boolean) As Action(Of Form)
        ' Sets the two delete choices on the DeleteProject dialog, then presses OK.
        Return Sub(d)
                   CType(d, DeleteProject).chkDraft.Checked = draft
                   CType(d, DeleteProject).chkWSS.Checked = wss
                   Press(d, "OK")
               End Sub
    End Function

    ''' <summary>
    ''' Deleting changes the server's data for good, so the server is restarted on fresh data in
    ''' Finally.
    ''' </summary>
    <Fact>
    Public Sub DeletesWithTheDraftAndWorkspaceChoices()
        Try
            Using f = Opened()
                Tick(f, "Website Relaunch")
                ' Cancel on the delete dialog leaves the row as it was.
                Answering(Sub() f.Button4.PerformClick(), "Cancel")
                Assert.Equal("Website Relaunch", Row(f, "Website Relaunch").Cells(1).Value)
                ' without the draft only the published copy goes; the workspace goes when chosen
                Tick(f, "Website Relaunch")
                ' Draft unticked, workspace ticked: the workspace URL goes and the project stays
                ' listed.
                Answering(Sub() f.Button4.PerformClick(), Deleting(False, True))
                Assert.Equal("", Row(f, "Website Relaunch").Cells(2).Value)
                Tick(f, "Website Relaunch")
                ' With the draft ticked the project leaves the list.
                Answering(Sub() f.Button4.PerformClick(), Deleting(True, False))
                Assert.DoesNotContain("Website Relaunch", Names(f))
                ' Office Move is checked out by Bo: the server refuses, and the refusal is shown
                Tick(f, "Office Move")
                ' The refusal for a project checked out by another user ends with a message
                ' containing "Error", and the row stays.
                Dim seen = Answering(Sub() f.Button4.PerformClick(), Deleting(True, False), "OK")
                Assert.Contains("Error", seen.Last().Text)
                Assert.Contains("Office Move", Names(f))
            End Using
        Finally
            FreshServer()
        End Try
    End Sub

    ''' <summary>
    ''' Yes publishes in full and No in part; each ends with the same success message.
    ''' </summary>
    <Fact>
    Public Sub PublishesFullOrPartial()
        Using f = Opened()
            Tick(f, "Website Relaunch")
            Assert.Equal("Publishing succeeded.", Answering(Sub() f.Button5.PerformClick(), "Yes", "OK").Last().Text)
            Tick(f, "Website Relaunch")
            Assert.Equal("Publishing succeeded.", Answering(Sub() f.Button5.PerformClick(), "No", "OK").Last().Text)
        End Using
    End Sub

    ''' <summary>
    ''' The template mapping and Dontshowpublish are set so workspace creation uses the sample
    ''' template without asking.
    ''' </summary>
    <Fact>
    Public Sub CreatesAWorkspaceFromTheMappedTemplateAndDeletesIt()
        AddinSettings.Dontshowpublish = True
        AddinSettings.TemplateGuid = "6f1e2c3a-3001-4000-8000-000000000001"
        AddinSettings.TemplateLUGuid = "6f1e2c3a-4001-4000-8000-000000000001"
        Using f = Opened()
            Tick(f, "Data Migration")
            ' OK accepts the input box titled "workspace site name", No answers the question that
            ' follows.
            Dim seen = Answering(Sub() f.createWorkSpace.PerformClick(), "OK", "No")
            Assert.Equal("workspace site name", seen.First().Title)
            Assert.EndsWith("/sites/DataMigration", CStr(Row(f, "Data Migration").Cells(2).Value))

            Tick(f, "Data Migration")
            ' Yes confirms, and the row's workspace URL is emptied.
            Answering(Sub() f.BtnDeleteWorkSpace.PerformClick(), "Yes")
            Assert.Equal("", Row(f, "Data Migration").Cells(2).Value)

            ' A project that already has a workspace gets one message and nothing else.
            Tick(f, "Website Relaunch")
            seen = Answering(Sub() f.createWorkSpace.PerformClick(), "OK")
            Assert.StartsWith("The project Website Relaunch already has a workspace.", seen.Single().Text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewsDetailsShowsHelpAndCopiesACellOnRightClick()
        Using f = Opened()
            Tick(f, "Website Relaunch")
            ' Details shows the ticked project in DataGridDetail and collapses the list's panel.
            f.btnShowDetails.PerformClick()
            Assert.EndsWith("/sites/WebsiteRelaunch", CStr(f.DataGridDetail.Rows(0).Cells(2).Value))
            Assert.True(f.SplitContainer1.Panel1Collapsed)

            ' Help opens modeless, so it is already in OpenForms once PerformClick returns.
            f.Button8.PerformClick()
            Dim help = Application.OpenForms.OfType(Of openformhelp).Single()
            Assert.Contains("Checkin", help.txtHelp.Text)
            help.Close()

            ' Click is raised through the protected OnClick; the picture box brings the list panel
            ' back.
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.PictureBox2, {EventArgs.Empty})
            Assert.False(f.SplitContainer1.Panel1Collapsed)
            Dim cell = f.dgProjList.GetCellDisplayRectangle(1, 0, False)
            ' A right-click inside the name cell of row 0 copies that cell's value to the
            ' clipboard.
            GetType(Control).GetMethod("OnMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.dgProjList, {New MouseEventArgs(MouseButtons.Right, 1, cell.X + 5, cell.Y + 5, 0)})
            Assert.Equal(f.dgProjList.Rows(0).Cells(1).Value, Clipboard.GetText())
            ' a double-click on a header opens nothing
            Dim doubleClick = GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' Point (1,1) falls in the header area of both grids, and DialogResult None shows
            ' neither double-click opened a project.
            doubleClick.Invoke(f.dgProjList, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
            doubleClick.Invoke(f.DataGridDetail, {New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)})
            Assert.Equal(DialogResult.None, f.DialogResult)
        End Using
    End Sub
End Class
