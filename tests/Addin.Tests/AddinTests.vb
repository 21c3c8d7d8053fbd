Imports MsProjectTool2007Addin
Imports Microsoft.Office.Core
Imports MSPro = Microsoft.Office.Interop.MSProject

''' <summary>Start-up and shutdown, the licence gate, Settings, Check for Updates, Workspace Templates, Alerts.</summary>
Public Class AddinTests

    ''' <summary>
    ''' Copies a command bar's controls into a list; the bar is indexed from 1, so the range runs 1
    ''' to Count, and an empty bar gives an empty list.
    ''' </summary>
    Private Shared Function Items(bar As CommandBarControls) As List(Of CommandBarControl)
        Return Enumerable.Range(1, bar.Count).Select(Function(i) CType(bar(i), CommandBarControl)).ToList()
    End Function

    ''' <summary>
    ''' Matches the exact caption on the menu bar and returns Nothing when there is no such popup,
    ''' which is how the shutdown test sees the menu removed.
    ''' </summary>
    Private Shared Function AdeptMenu(app As MSPro.Application) As CommandBarPopup
        Return Items(app.CommandBars("Menu Bar").Controls).OfType(Of CommandBarPopup).FirstOrDefault(Function(c) c.Caption = "Adept Tool")
    End Function

    ''' <summary>Starts the add-in through its start class on a host with the sample project; no message may appear.</summary>
    Private Shared Function StartAddin() As MSPro.Application
        ' Settings are reset first so the add-in talks to the local test server; with no answers
        ' given, any dialog is cancelled, seen, and fails Assert.Empty.
        ResetSettings()
        Dim app = NewHost()
        Assert.Empty(Answering(Sub() ThisAddIn.Startup(app)))
        Return app
    End Function

    ''' <summary>
    ''' Checks the ten menu items in order, the three items of the last popup, and the Smart Open
    ''' buttons added to the File menu and the Standard bar, each with an Image as its picture.
    ''' </summary>
    <Fact>
    Public Sub StartupBuildsTheMenuAndShutdownRemovesIt()
        Dim app = StartAddin()
        Dim menu = AdeptMenu(app)
        Assert.Equal({"S&mart Open", "&Scan Project", "&Reports", "&Workspace Templates", "&Alerts", "&Check for Updates", "Settin&gs", "&Buy", "Send Feed Back", "&About"},
                     Items(menu.Controls).Select(Function(c) c.Caption))
        ' Controls(10) is the tenth item, the "&About" popup, since command bar indices start at
        ' 1.
        Assert.Equal({"&Tell a Friend", "A&bout the author", "&About Adept Tool"}, Items(CType(menu.Controls(10), CommandBarPopup).Controls).Select(Function(c) c.Caption))
        ' The File menu is the menu bar's first control, and Smart Open sits second in it, as it
        ' does on the Standard bar.
        Dim fileSmartOpen = CType(CType(app.CommandBars("Menu Bar").Controls(1), CommandBarPopup).Controls(2), CommandBarButton)
        Dim standardSmartOpen = CType(app.CommandBars("Standard").Controls(2), CommandBarButton)
        Assert.Equal("S&mart Open", fileSmartOpen.Caption)
        Assert.Equal("SmartOpen", standardSmartOpen.Tag)
        Assert.IsAssignableFrom(Of Drawing.Image)(fileSmartOpen.Picture)
        Assert.IsAssignableFrom(Of Drawing.Image)(standardSmartOpen.Picture)

        ' Shutdown removes the whole menu but only hides the Smart Open buttons, so the references
        ' taken before shutdown are still checked, for Visible False.
        ThisAddIn.Shutdown()
        Assert.Null(AdeptMenu(app))
        Assert.False(fileSmartOpen.Visible)
        Assert.False(standardSmartOpen.Visible)
    End Sub

    <Fact>
    Public Sub ScanProjectFromTheMenuEndsAtTheTrialMessage()
        ' In the tests the licence is refused, so the menu item stops at the trial message and no
        ' Scan form is left open.
        Dim app = StartAddin()
        Dim scan = Items(AdeptMenu(app).Controls).First(Function(c) c.Caption = "&Scan Project")
        Dim seen = Answering(Sub() scan.Execute())
        Assert.Equal("Your trial of the software is over.", seen.First().Text)
        Assert.Empty(Application.OpenForms.OfType(Of Scan)())
        ThisAddIn.Shutdown()
    End Sub

    ''' <summary>
    ''' A wrong password keeps the form shown with DialogResult None and loginStatus 1; the right
    ''' one closes it with OK and loginStatus 0.
    ''' </summary>
    <Fact>
    Public Sub SettingsSavesAndLogsIn()
        ResetSettings()
        NewMsp()
        Dim f As New PDSSetting
        f.Show()
        f.dbPassword.Text = "wrong"
        f.Button1.PerformClick()
        Assert.True(f.Visible)
        ' a modal dialog closes once its DialogResult is set: a failed login leaves it unset
        Assert.Equal(DialogResult.None, f.DialogResult)
        Assert.Equal(1, ProjTool.Program.loginStatus)
        f.dbPassword.Text = "secret"
        f.Button1.PerformClick()
        Assert.False(f.Visible)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(0, ProjTool.Program.loginStatus)
        AddinSettings.Reload()
        ' The reloaded password setting does not hold the plain password, yet a fresh form shows
        ' it again and login succeeds, so the form turns the saved value back on load.
        Assert.DoesNotContain("secret", AddinSettings.ProjectPassword)
        Assert.Equal(ServerUrl, AddinSettings.ProjectURL)
        Assert.True(general.login())
        Dim again As New PDSSetting
        again.Show()
        Assert.Equal("secret", again.dbPassword.Text)
        again.Close()
    End Sub

    ''' <summary>
    ''' Three cases: the current version is up to date, a lowered version makes the server's version
    ''' newer, and an unreachable address gives the connection message.
    ''' </summary>
    <Fact>
    Public Sub CheckForUpdatesTellsUpToDateNewerOrNoConnection()
        ResetSettings()
        Assert.Equal("Your software is UpToDate.", Answering(Sub() CheckForUpdate(True), "OK").Single().Text)
        ' versionNumber is shared by the whole add-in, so it is put back in Finally for the tests
        ' that follow.
        Dim current = versionNumber
        versionNumber = "1.0.0"
        Try
            Assert.StartsWith("There is a newer software", Answering(Sub() CheckForUpdate(False), "OK").Single().Text)
        Finally
            versionNumber = current
        End Try
        ' Port 1 on localhost refuses the connection; this setting is not saved, and ResetSettings
        ' sets it again in later tests.
        AddinSettings.MsProjectTool2007Addin_dk_selrolia_adeptwebservice_Service1 = "http://localhost:1/adeptwebservice/Service1.asmx"
        Assert.Equal("Norvale server cannot be connected, please try later.", Answering(Sub() CheckForUpdate(True), "OK").Single().Text)
    End Sub

    ''' <summary>
    ''' Needs a live login, since the field and lookup table lists come from the server.
    ''' </summary>
    <Fact>
    Public Sub WorkspaceTemplatesListsSavesAndActivates()
        Connect()
        Dim f As New CustomFields
        f.Show()
        Dim fields = f.CustomFieldName.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToList()
        Dim tables = f.LookupTable.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToList()
        Assert.Contains("Department", fields)
        f.CustomFieldName.SelectedIndex = fields.IndexOf("Workspace Template")
        f.LookupTable.SelectedIndex = tables.IndexOf("Workspace Templates")
        Assert.Equal("All settings are saved", Answering(Sub() f.btnSave.PerformClick(), "OK").Single().Text)
        ' The saved GUIDs are those of the chosen custom field and lookup table in the server's
        ' sample data.
        Assert.Equal("6f1e2c3a-3001-4000-8000-000000000001", AddinSettings.TemplateGuid)
        Assert.Equal("6f1e2c3a-4001-4000-8000-000000000001", AddinSettings.TemplateLUGuid)
        ' Ticking CheckBox1 activates the mapping and saves it, which the reload shows as
        ' Dontshowpublish True.
        Assert.Equal("The workspace template selection is now activated.", Answering(Sub() f.CheckBox1.Checked = True, "OK").Single().Text)
        AddinSettings.Reload()
        Assert.True(AddinSettings.Dontshowpublish)
        Assert.Equal("Workspace Templates", AddinSettings.TemplateLUName)
        f.Close()
    End Sub

    ''' <summary>
    ''' Each alert check box saves as soon as it changes, answered by an "Alarm Saved" message.
    ''' </summary>
    <Fact>
    Public Sub AlertsSavesABox()
        Connect()
        Dim f As New Tools
        f.Show()
        Assert.True(f.TaskDelAlaram.Checked)
        Assert.Equal("Alarm Saved", Answering(Sub() f.TaskDelAlaram.Checked = False, "OK").Single().Text)
        AddinSettings.Reload()
        Assert.False(AddinSettings.TaskDelAlaram)
        f.Close()
        ' offline and not connected, the form closes instead of waiting for a connection
        GlobalData.BConnected = False
        GlobalData.Projectisonline = False
        Dim offline As New Tools
        offline.Show()
        Assert.False(offline.Visible)
    End Sub
    ''' <summary>
    ''' Each dialog is answered by a function that presses Send with a required field left empty,
    ''' then "OK" answers the message box Send opens.
    ''' </summary>
    <Fact>
    Public Sub SendFeedBackAndTellAFriendAskForWhatIsMissingAndStayOpen()
        Dim app = StartAddin()
        Dim stayedOpen As New List(Of Boolean)
        ' Presses Send on the dialog the menu opened (after fill), notes whether it stayed open, then closes it.
        Dim sending = Function(fill As Action(Of Form)) CType(Sub(d As Form) d.BeginInvoke(Sub()
                                                                                                fill(d)
                                                                                                Press(d, "Send")
                                                                                                stayedOpen.Add(d.Visible)
                                                                                                d.Close()
                                                                                            End Sub), Action(Of Form))
        Dim feedback = Items(AdeptMenu(app).Controls).First(Function(c) c.Caption = "Send Feed Back")
        ' A single space trims to empty, so the feedback counts as unwritten.
        Dim seen = Answering(Sub() feedback.Execute(), sending(Sub(d) CType(d, Feedback).txtMessage.Text = " "), "OK")
        ' Tell a Friend is the first item of the tenth, "&About", popup.
        Dim tellAFriend = CType(AdeptMenu(app).Controls(10), CommandBarPopup).Controls(1)
        ' Only the e-mail is filled; the empty name is enough to refuse.
        seen.AddRange(Answering(Sub() tellAFriend.Execute(), sending(Sub(d) CType(d, Tellafriend).txtEmail.Text = "bo@example.org"), "OK"))
        ' A form is recorded by its caption and a message box by its message, so dialogs and
        ' refusals interleave in this list.
        Assert.Equal({"Send Feed Back", "Please write your feedback first.", "Tell a Friend", "Please fill in your friend's e-mail and your name."}, seen.Select(Function(x) x.Text))
        ' Both dialogs were still visible after their refused Send.
        Assert.Equal({True, True}, stayedOpen)
        ThisAddIn.Shutdown()
    End Sub

    ''' <summary>
    ''' A logged-in session would let the delete alarm ask the server, but the refused licence makes
    ''' the handler return before any question.
    ''' </summary>
    <Fact>
    Public Sub ProjectEventAlarmsReturnAtOnceBehindTheLicence()
        Dim app = StartAddin()
        GlobalData.BConnected = general.login()
        Dim deleted As Boolean
        ' Test has reviewed hours on the server, but the refused licence lets the delete go ahead unasked.
        Assert.Empty(Answering(Sub() deleted = app.DeleteTask(app.ActiveProject.Tasks(4))))
        Assert.True(deleted)
        ThisAddIn.Shutdown()
    End Sub

End Class
