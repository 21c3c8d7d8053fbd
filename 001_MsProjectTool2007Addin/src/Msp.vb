' Builds the add-in's menus and toolbar buttons inside Microsoft Project and reacts to both button
' clicks and Project application events. SetCommandBar runs start-up: it shows a splash with
' licence status, loads the button icon, hooks projApp to the running application, then calls
' SetAllCommands, which adds the Smart Open buttons and a popup menu whose buttons open the
' add-in's forms. ResetCommandBar undoes this by deleting the popup and hiding the Smart Open
' buttons, and AllCommandAdded records which state is current. While connected, online and
' licensed, the before-change and before-delete handlers look up reviewed timesheet hours for the
' affected assignments and let the user cancel the edit.
Imports System.IO
Imports Office = Microsoft.Office.Core
Imports MSPro = Microsoft.Office.Interop.MSProject

Public Class Msp

    ''' <summary>
    ''' Host application the buttons are added to; it must be set before SetCommandBar, which copies
    ''' it into projApp.
    ''' </summary>
    Friend CurrProject As MSPro.Application
    ''' <summary>
    ''' Event-bound reference to the same application; assigning it in SetCommandBar is what
    ''' connects the projApp_ handlers below.
    ''' </summary>
    Private WithEvents projApp As MSPro.Application

#Region "Define command button"
    ''' <summary>
    ''' Because these fields are WithEvents, each Handles clause follows whatever control is
    ''' currently stored, so assigning a newly created control connects its Click handler.
    ''' </summary>
    Private WithEvents btnFeedbackButtons As Office.CommandBarButton
    Private WithEvents btnAboutButtons As Office.CommandBarPopup
    Private WithEvents btnToolButtons As Office.CommandBarButton
    Private WithEvents btnCustomTemplateButtons As Office.CommandBarButton
    Private WithEvents btnUpdates As Office.CommandBarButton
    Private WithEvents btnOpenSmart As Office.CommandBarButton
    Private WithEvents btnAboutProductButtons As Office.CommandBarButton
    Private WithEvents btnAboutAutorButtons As Office.CommandBarButton
    Private WithEvents btnRegisterButtons As Office.CommandBarButton
    Private WithEvents btnReportsButtons As Office.CommandBarButton
    Private WithEvents btnTellaFriendButtons As Office.CommandBarButton
    Private WithEvents btnProjectDoctorButtons As Office.CommandBarButton
    Private WithEvents btnProjectSettingsButtons As Office.CommandBarButton
    ''' <summary>
    ''' Nothing means the button has not been created yet; addOpenSmart and addOpenSmartStandard
    ''' test this so they create the button once and afterwards only show it again.
    ''' </summary>
    Private WithEvents btnOpenSmartAdded As Office.CommandBarButton = Nothing
    Private WithEvents btnOpenSmartAddedStandard As Office.CommandBarButton = Nothing
#End Region

#Region "Project level variables"
    Private CommandBarPopup As Office.CommandBarPopup
    Private c As Office.CommandBarControl
    Private s As Office.CommandBarControl
    ''' <summary>
    ''' Index 0 holds the icon loaded by LoadIcons and is used as the picture of every Smart Open
    ''' button.
    ''' </summary>
    Private imgList As New ImageList
#End Region

#Region "Command Events"

    ''' <summary>
    ''' Returns at once; clicks on the templates button do their work in
    ''' btnCustomTemplateButtons_Click, which handles the same Click event.
    ''' </summary>
    Private Sub btnSelectTemplate_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnCustomTemplateButtons.Click
        Try

            Exit Sub
        Catch ex As ApplicationException
            'can't find the template

        Catch ex As Exception
            Error_Handler(ex, "btnSelectTemplate_Click", True)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Puts a Smart Open entry into the first popup of the menu bar, or only makes it visible again
    ''' if it was created earlier and hidden by ResetCommandBar.
    ''' </summary>
    Public Sub addOpenSmart()
        Try
            If IsNothing(btnOpenSmartAdded) Then
                'add open smart
                Dim m As Microsoft.Office.Core.CommandBarPopup = Me.CurrProject.CommandBars("Menu Bar").Controls(1)
                ' Positional arguments are Type, Id, Parameter, Before and Temporary: the button
                ' goes before the current second item, and Temporary means Office does not keep it
                ' after the application closes.
                btnOpenSmartAdded = m.Controls.Add(Office.MsoControlType.msoControlButton, , , 2, True)
                With btnOpenSmartAdded
                    .Caption = "S&mart Open"
                    .Visible = True
                    ' ShortcutText is display text only; it does not register the key combination.
                    .ShortcutText = "Alt+F+M"
                    .Parameter = "2"
                    ' Needs LoadIcons to have run first, otherwise Images.Item(0) does not exist
                    ' and the catch shows the error.
                    .Picture = AxHostConverter.ImageToPictureDisp(imgList.Images.Item(0))
                    .DescriptionText = "S&mart Open"
                    .Tag = "Smart Open"
                    .Enabled = True
                End With
            Else
                btnOpenSmartAdded.Visible = True
            End If
        Catch ex As Exception
            MsgBox("addOpenSmart:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same create-or-show logic as addOpenSmart, but on the Standard toolbar; the button gets no
    ''' caption, so only its icon identifies it.
    ''' </summary>
    Public Sub addOpenSmartStandard()
        Try
            If IsNothing(btnOpenSmartAddedStandard) Then
                Dim bar As Microsoft.Office.Core.CommandBar = Me.CurrProject.CommandBars.Item("Standard")
                btnOpenSmartAddedStandard = bar.Controls.Add(Office.MsoControlType.msoControlButton, , , 2, True)
                With btnOpenSmartAddedStandard
                    .Visible = True
                    .Parameter = "2"
                    .Picture = AxHostConverter.ImageToPictureDisp(imgList.Images.Item(0))
                    .DescriptionText = "Smart Open"
                    .Tag = "SmartOpen"
                    .Enabled = True
                End With
            Else
                btnOpenSmartAddedStandard.Visible = True
            End If
        Catch ex As Exception
            MsgBox("addOpenSmart:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole UI in one pass: the two Smart Open buttons, then a top-level popup on the
    ''' menu bar holding the buttons in display order, with an About submenu at the end. Each new
    ''' control is stored in a WithEvents field so its Click handler fires. AllCommandAdded is set
    ''' only when every step succeeds; any exception goes to Error_Handler and leaves it unchanged.
    ''' </summary>
    Friend Sub SetAllCommands()
        Try
            addOpenSmart()
            addOpenSmartStandard()

            ' With no Before index the popup is appended at the end of the menu bar;
            ' ResetCommandBar later finds it again by this caption.
            CommandBarPopup = Me.CurrProject.CommandBars("Menu Bar").Controls.Add( _
                        Office.MsoControlType.msoControlPopup, , , , True)
            CommandBarPopup.Caption = "Adept Tool"
            CommandBarPopup.Tag = "Adept Tool"
            CommandBarPopup.BeginGroup = True

#Region "Openssmart Button"
            ' Named Type and Temporary arguments append each button after the previous one, so the
            ' order of these blocks is the order of the menu.
            btnOpenSmart = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnOpenSmart
                .Caption = "S&mart Open"
                .Visible = True
                .Parameter = "2"
                .Picture = AxHostConverter.ImageToPictureDisp(imgList.Images.Item(0))
                .DescriptionText = "S&mart Open"
                .Tag = "S&mart Open"
                .Enabled = True
            End With
#End Region

#Region " Project Doctor Button"
            btnProjectDoctorButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnProjectDoctorButtons
                ' Set the button to display this form when clicked.
                .Caption = "&Scan Project"
                .Visible = True
                ' The ampersand in each caption marks the access key; the shortcut text shown
                ' beside it does not bind the key.
                .ShortcutText = "Ctrl+S"
                .Parameter = "2"
                .DescriptionText = "&Scan Project"
                .Tag = "&Scan Project"
                .Enabled = True
            End With
#End Region

#Region "Reports button"
            btnReportsButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnReportsButtons
                .Caption = "&Reports"
                .Visible = True
                .ShortcutText = "Ctrl+R"
                .Parameter = "5"
                .DescriptionText = "&Reports"
                .Tag = "&Reports"
                .Enabled = True
            End With
#End Region

#Region "Workspace Templates button"
            btnCustomTemplateButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnCustomTemplateButtons
                ' Set the button to display this form when clicked.
                .Caption = "&Workspace Templates"
                .Visible = True
                .ShortcutText = "Ctrl+W"
                .Parameter = "5"
                .DescriptionText = "&Workspace Templates"
                .Tag = "&Workspace Templates"
                .Enabled = True
            End With

            btnToolButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnToolButtons
                .Caption = "&Alerts"
                .Visible = True
                .ShortcutText = "Ctrl+A"
                .Parameter = "5"
                .DescriptionText = "&Alerts"
                .Tag = "&Alerts"
                .Enabled = True
            End With
#End Region

#Region "Update button"
            btnUpdates = CommandBarPopup.Controls.Add( _
              Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnUpdates
                .Caption = "&Check for Updates"
                .Visible = True
                .ShortcutText = "Ctrl+C"
                .Parameter = "5"
                .DescriptionText = "&Check for Updates"
                .Tag = "&Check for Updates"
                .Enabled = True

            End With
#End Region

#Region "Allmankt settings button"
            btnProjectSettingsButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnProjectSettingsButtons
                ' Set the button to display this form when clicked.
                .Caption = "Settin&gs"
                .Visible = True
                .ShortcutText = "Ctrl+G"
                .Parameter = "1"
                .DescriptionText = "Settin&gs"
                .Tag = "Settin&gs"
                .Enabled = True

            End With
#End Region

#Region "Register Buttones"
            btnRegisterButtons = CommandBarPopup.Controls.Add( _
               Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnRegisterButtons
                ' Set the button to display this form when clicked.
                .Caption = "&Buy"
                .Visible = True
                .ShortcutText = "Ctrl+B"
                .Parameter = "1"
                .DescriptionText = "&Buy"
                .Tag = "&Buy"
                .Enabled = True
            End With
#End Region

#Region "Feedback object"
            btnFeedbackButtons = CommandBarPopup.Controls.Add( _
                Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnFeedbackButtons
                ' Set the button to display this form when clicked.
                .Caption = "Send Feed Back"
                .Visible = True
                .Parameter = "5"
                .DescriptionText = "Send Feed Back"
                .Tag = "Send Feed Back"""
                .Enabled = True

            End With
#End Region

#Region "About object"
            ' msoControlPopup makes About a submenu; the next three controls are added to its
            ' Controls, not to the main popup.
            btnAboutButtons = CommandBarPopup.Controls.Add( _
      Type:=Office.MsoControlType.msoControlPopup, Temporary:=True)
            With btnAboutButtons
                .Caption = "&About"
                .Visible = True
                .Parameter = "5"
                .DescriptionText = "&About"
                .Tag = "&About"
                .Enabled = True
            End With
#End Region

#Region "Tell a lifrien Object"
            btnTellaFriendButtons = btnAboutButtons.Controls.Add( _
    Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnTellaFriendButtons
                ' Set the button to display this form when clicked.
                .Caption = "&Tell a Friend"
                .Visible = True
                .Parameter = "3"
                .DescriptionText = "&Tell a Friend"
                .Tag = "&Tell a Friend"
                .Enabled = True
            End With
#End Region

#Region "ABouts object"
            btnAboutAutorButtons = btnAboutButtons.Controls.Add( _
Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnAboutAutorButtons
                ' Set the button to display this form when clicked.
                .Caption = "A&bout the author"
                .Visible = True
                .Parameter = "4"
                .DescriptionText = "A&bout the author"
                .Tag = "A&bout the author"
                .Enabled = True
            End With

            btnAboutProductButtons = btnAboutButtons.Controls.Add( _
    Type:=Office.MsoControlType.msoControlButton, Temporary:=True)
            With btnAboutProductButtons
                ' Set the button to display this form when clicked.
                .Caption = "&About Adept Tool"
                .Visible = True
                .Parameter = "5"
                .DescriptionText = "&About Adept Tool"
                .Tag = "&About Adept Tool"
                .Enabled = True
            End With
#End Region
            ' Records that the commands are present; ResetCommandBar sets it back to False.
            AllCommandAdded = True
        Catch ex As Exception
            Error_Handler(ex, "SetAllCommandBar: Error:" & ex.Message, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a splash, prepares icons, event hooks and licence state, then adds the commands. The
    ''' three Sleep calls block the calling thread for five seconds in total while the splash text
    ''' is visible. The function never assigns its result, so it returns False.
    ''' </summary>
    Friend Function SetCommandBar() As Boolean
        Dim i As Long = 0
        Try
            Dim s As New SplashAdept()
            s.ShowSplashScreen()
            ' Lets the splash window paint before the thread blocks in Sleep.
            Application.DoEvents()
            InitializeComponent()
            s.SetStatus("Loading Adept Tool...")
            System.Threading.Thread.Sleep(2000)
            ' Must precede SetAllCommands because the Smart Open buttons take their picture from
            ' imgList.
            LoadIcons()
            ' From here on the projApp_ handlers receive the host application's events.
            projApp = CurrProject
            mylicense.InitLicense()
            ' When the stored date falls on an earlier calendar day, DateDiff is positive and the
            ' stored date is replaced by the current time and saved.
            If DateDiff(DateInterval.Day, mylicense.InstalledDate, Now) > 0 Then
                mylicense.InstalledDate = Now
                My.Settings.Save()
            End If
            ' Zero days left still counts as inside the period; only a negative count shows the
            ' expired message. The same Daysleft < 0 test disables the event checks below.
            If mylicense.Daysleft >= 0 Then
                s.SetStatus(mylicense.EvaluationText & vbCrLf & "There are " & mylicense.Daysleft & " days left to try...")
            Else
                s.SetStatus("Your evaluations period is over...")
            End If
            System.Threading.Thread.Sleep(2000)
            s.SetStatus("Finnished...")
            System.Threading.Thread.Sleep(1000)
            SplashAdept.CloseForm()

            SetAllCommands()
        Catch ex As Exception
            Error_Handler(ex, "SetCommandBar: " & i, True)
        End Try
    End Function

    ''' <summary>
    ''' Removes every top-level menu-bar control whose caption matches the popup added by
    ''' SetAllCommands, hides both Smart Open buttons and clears AllCommandAdded. The result is
    ''' never assigned, so False is returned.
    ''' </summary>
    Friend Function ResetCommandBar() As Boolean
        Try
            Dim c As Microsoft.Office.Core.CommandBarControl
            Dim count As Integer = 1, n As Integer

            With Me.CurrProject
                ' The count is taken once before the loop; walking downward keeps each remaining
                ' index valid after a delete.
                n = .CommandBars("Menu Bar").Controls.Count

                ' From the last to the first, so a delete does not shift the controls still to come.
                For count = n To 1 Step -1
                    c = .CommandBars("Menu Bar").Controls(count)

                    If c.Caption = "Adept Tool" Then
                        c.Delete()
                    End If
                Next

            End With
            'hide the SmartOpen button
            btnOpenSmartAdded.Visible = False
            ' Hidden rather than deleted, so the fields stay set and the next addOpenSmart call
            ' shows the same buttons again instead of adding duplicates.
            btnOpenSmartAddedStandard.Visible = False

            AllCommandAdded = False
        Catch ex As Exception
            Error_Handler(ex, "SetCommandBar", True)
        End Try
    End Function

    ''' <summary>
    ''' Each About submenu handler opens its form modally and routes failures to Error_Handler.
    ''' </summary>
    Private Sub btnAboutProductButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnAboutProductButtons.Click

        Try
            Dim f As New about
            f.ShowDialog()
        Catch ex As Exception
            Error_Handler(ex, "msp:btnAboutButtons_Click", True)
        End Try

    End Sub

    Private Sub btnAboutAutorButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnAboutAutorButtons.Click

        Try
            Dim f As New abouttheautor
            f.ShowDialog()
        Catch ex As Exception
            Error_Handler(ex, "msp:btnAboutButtons_Click", True)
        End Try

    End Sub

    Private Sub btnTellaFriendButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnTellaFriendButtons.Click
        Try
            Dim f As New Tellafriend
            f.ShowDialog()
        Catch ex As Exception
            Error_Handler(ex, "msp:btnTellaFriendButtons_Click", True)
        End Try

    End Sub

    Private Sub btnProjectDoctorButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnProjectDoctorButtons.Click
        Try
            ' When checksoftware returns True the scan form is not opened.
            If checksoftware() Then Exit Sub
            Dim f As Scan = Nothing
            f = New Scan()
            ' Show is modeless, so Project stays usable while the scan form is open.
            f.Show()
        Catch ex As Exception
            Error_Handler(ex, "msp:btnTellaFriendButtons_Click", True)
        End Try

    End Sub

    Private Sub btnProjectSettingsButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnProjectSettingsButtons.Click
        ' Modal: the click handler waits until the settings form closes.
        Dim f As New PDSSetting
        f.ShowDialog()
    End Sub

    Private Sub btnUpdates_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnUpdates.Click
        ' True is passed through to CheckForUpdate unchanged.
        CheckForUpdate(True)
    End Sub

    Private Sub btnToolButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnToolButtons.Click

        ' Same checksoftware gate as the scan button.
        If checksoftware() Then Exit Sub


        ' Keeps a single alerts form: any open one is closed and replaced by a fresh instance
        ' shown in normal window state.
        If Not IsNothing(tool) Then
            tool.Close()
            tool = Nothing
        End If

        tool = New Tools()
        tool.WindowState = FormWindowState.Normal
        tool.Show()
    End Sub

    Private Sub btnRegisterButtons_Click(ByVal Ctrl As _
         Office.CommandBarButton, ByRef CancelDefault As Boolean) _
         Handles btnRegisterButtons.Click
        Try
            ' Any exception from OpenSplash is caught and ignored, so a failing registration
            ' window gives no message.
            mylicense.OpenSplash()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shared by the three Smart Open buttons. A file is opened only when the dialog returns Yes;
    ''' any other result, or a True from checksoftware, does nothing.
    ''' </summary>
    Private Sub openSmart()
        Dim s As Boolean
        Try
            If checksoftware() Then Exit Sub
            OpenSm = New OpenSmart()
            OpenSm.WindowState = FormWindowState.Normal
            s = OpenSm.ShowDialog() = Windows.Forms.DialogResult.Yes
            ' The "<>\" prefix makes Project open the name from the connected server instead of
            ' from disk; objmsp must hold the instance whose CurrProject is the host application.
            If s = True Then objmsp.CurrProject.FileOpen("<>\" & OpenSm.OpenProjectName)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    Private Sub btnOpenSmart_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnOpenSmart.Click
        openSmart()
    End Sub

#Region "projApp"
    Private Sub projApp_ConnectionStatusChanged(online As Boolean) Handles projApp.ConnectionStatusChanged
        ' Cached because every alarm handler below exits early while Project is offline.
        Projectisonline = online
    End Sub

    ''' <summary>
    ''' Runs for each finished server job; only jobs of type 24 start PublishWss, and only while
    ''' connected, online and licensed.
    ''' </summary>
    Private Sub projApp_JobCompleted(bstrName As String, bstrprojGuid As String, bstrjobGuid As String, jobType As Integer, lResult As Integer) Handles projApp.JobCompleted
        If Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub
        If jobType = 24 Then
            PublishWss(bstrName, bstrprojGuid)
        End If

    End Sub

    ''' <summary>
    ''' Warns before an assignment field changes when reviewed timesheet hours exist for it. The
    ''' lookup covers exactly the assignment's Start to Finish range, unlike the delete handlers,
    ''' which widen it. Setting Cancel to True makes Project reject the change; any error only shows
    ''' a message and lets the change go through.
    ''' </summary>
    Private Sub projApp_ProjectBeforeAssignmentChange(asg As Microsoft.Office.Interop.MSProject.Assignment, ByVal Field As Microsoft.Office.Interop.MSProject.PjAssignmentField, NewVal As Object, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeAssignmentChange
        ' VB's Or does not short-circuit, so all four conditions are evaluated even when the first
        ' already forces the exit.
        If Not My.Settings.AssDelAlarm Or Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub

        Try
            Dim ProjGuid As String = ""
            ProjGuid = getProjectGuid()
            ' An empty GUID means the active project was not loaded from the server; the
            ' ApplicationException is shown as information rather than as a critical error.
            If ProjGuid = "" Then
                Throw New ApplicationException("Project ID is not found... Please load a project from Projectserver ...")
            End If
            Dim dt As ProjTool.ProjectWebSvc.ProjectTeamDataSet.ProjectTeamDataTable
            dt = ProjTool.Adeptressource.LoadProjectResources(ProjGuid)
            Dim r As String, t As String
            t = asg.TaskGuid
            r = asg.ResourceGuid
            Dim actual As Decimal
            actual = 0
            ' ReadReviewedTimeSheet returns True when hours were found and writes their total into
            ' actual through its ByRef argument.
            If ProjTool.AdeptTimeSheet.ReadReviewedTimeSheet(r, ProjGuid, t, asg.Start, asg.Finish, actual) Then
                ' Rounded to two decimals for the prompt, so 7.456 shows as 7.46; answering No
                ' vetoes the change.
                If MsgBox("The Ressource " & asg.ResourceName & " has Actual (" & Math.Round(actual, 2).ToString & ") hours in PWA, are you sure you want to change ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
            End If

        Catch ex As ApplicationException
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Same check as the assignment-change handler, but run before an assignment is deleted and
    ''' over a wider date range.
    ''' </summary>
    Private Sub projApp_ProjectBeforeAssignmentDelete(asg As Microsoft.Office.Interop.MSProject.Assignment, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeAssignmentDelete
        If Not My.Settings.AssDelAlarm Or Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub

        Try
            Dim ProjGuid As String
            ProjGuid = getProjectGuid()
            If ProjGuid = "" Then
                Throw New ApplicationException("Project ID is not found... Please load a project from Projectserver ...")
            End If
            Dim dt As ProjTool.ProjectWebSvc.ProjectTeamDataSet.ProjectTeamDataTable

            dt = ProjTool.Adeptressource.LoadProjectResources(ProjGuid)
            Dim r As String, t As String
            t = asg.TaskGuid
            r = asg.ResourceGuid

            Dim actual As Decimal
            actual = 0
            ' The window is widened by 14 days on both sides: an assignment from day 10 to day 20
            ' is checked from day -4 to day 34, so hours reported just outside its dates also
            ' count.
            If ProjTool.AdeptTimeSheet.ReadReviewedTimeSheet(r, ProjGuid, t, DateAdd(DateInterval.Day, -14, asg.Start), DateAdd(DateInterval.Day, 14, asg.Finish), actual) Then
                If MsgBox("The Ressource " & asg.ResourceName & " has Actual (" & Math.Round(actual, 2).ToString & ") hours in PWA, are you sure you want to delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
            End If

        Catch ex As ApplicationException
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub projApp_ProjectBeforePublish(pj As Microsoft.Office.Interop.MSProject.Project, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforePublish
        Exit Sub
    End Sub

    ''' <summary>
    ''' Checks every assignment of the resource before one of its fields changes, collecting the
    ''' names of tasks with reviewed hours and one combined total, then asks once for all of them.
    ''' </summary>
    Private Sub projApp_ProjectBeforeResourceChange(res As Microsoft.Office.Interop.MSProject.Resource, ByVal Field As Microsoft.Office.Interop.MSProject.PjField, NewVal As Object, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeResourceChange
        If Not My.Settings.ResDelAlarm Or Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub

        Try
            Dim ProjGuid As String = ""
            ProjGuid = getProjectGuid()
            If ProjGuid = "" Then
                Throw New ApplicationException("Project ID is not found... Please load a project from Projectserver ...")
            End If
            Dim dt As ProjTool.ProjectWebSvc.ProjectTeamDataSet.ProjectTeamDataTable
            dt = ProjTool.Adeptressource.LoadProjectResources(ProjGuid)
            Dim strTasks As String = ""
            Dim actual As Decimal = 0

            For Each asg As Microsoft.Office.Interop.MSProject.Assignment In res.Assignments()
                Dim r As String, t As String
                r = asg.ResourceGuid
                t = asg.TaskGuid
                Dim actual1 As Decimal = 0
                If ProjTool.AdeptTimeSheet.ReadReviewedTimeSheet(r, ProjGuid, t, DateAdd(DateInterval.Day, -14, asg.Start), DateAdd(DateInterval.Day, 14, asg.Finish), actual1) Then
                    strTasks = strTasks & asg.TaskName & ","
                End If
                ' Added for every assignment, whether or not the call returned True.
                actual = actual + actual1
            Next

            If strTasks.Equals(String.Empty) = False Then
                ' Removes the trailing comma left by the loop: "Design,Build," becomes
                ' "Design,Build".
                strTasks = Left(strTasks, strTasks.Length - 1)
                If MsgBox("The ressource: " & res.Name & " has Actual (" & Math.Round(actual, 2).ToString & ") hours in PWA in the task(s) (" & strTasks & ")., are you sure you want to Change ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
            End If

        Catch ex As ApplicationException
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Delete counterpart of projApp_ProjectBeforeResourceChange, gated by the same ResDelAlarm
    ''' setting and using the same lookup; only the prompt wording differs.
    ''' </summary>
    Private Sub projApp_ProjectBeforeResourceDelete(res As Microsoft.Office.Interop.MSProject.Resource, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeResourceDelete
        If Not My.Settings.ResDelAlarm Or Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub

        Try
            Dim ProjGuid As String = ""
            ProjGuid = getProjectGuid()
            If ProjGuid = "" Then
                Throw New ApplicationException("Project ID is not found... Please load a project from Projectserver ...")
            End If
            Dim dt As ProjTool.ProjectWebSvc.ProjectTeamDataSet.ProjectTeamDataTable
            dt = ProjTool.Adeptressource.LoadProjectResources(ProjGuid)
            Dim strTasks As String = ""
            Dim actual As Decimal = 0

            For Each asg As Microsoft.Office.Interop.MSProject.Assignment In res.Assignments()
                Dim r As String, t As String
                r = asg.ResourceGuid
                t = asg.TaskGuid
                Dim actual1 As Decimal = 0
                If ProjTool.AdeptTimeSheet.ReadReviewedTimeSheet(r, ProjGuid, t, DateAdd(DateInterval.Day, -14, asg.Start), DateAdd(DateInterval.Day, 14, asg.Finish), actual1) Then
                    strTasks = strTasks & asg.TaskName & ","
                End If
                actual = actual + actual1
            Next

            If strTasks.Equals(String.Empty) = False Then
                strTasks = Left(strTasks, strTasks.Length - 1)
                If MsgBox("The ressource: " & res.Name & " has Actual (" & Math.Round(actual, 2).ToString & ") hours in PWA in the task(s) (" & strTasks & ")., are you sure you want to delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
            End If

        Catch ex As ApplicationException
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' When the task starts before the project start, TaskDateCheck opens prefilled with both
    ''' dates, and only an OK result writes its edited values back to the active project and the
    ''' task. A project start on the 5th with a task start on the 3rd opens the dialog; a project
    ''' start on the 1st does not.
    ''' </summary>
    Private Sub checkDate(tsk As MSPro.Task)
        If CDate(projApp.ActiveProject.ProjectStart) > CDate(tsk.Start) Then
            Dim f As New TaskDateCheck
            f.projectdate = CDate(projApp.ActiveProject.ProjectStart)
            f.taskdate = CDate(tsk.Start)
            If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                projApp.ActiveProject.ProjectStart = f.projectdate
                tsk.Start = f.taskdate
            End If
        End If
    End Sub

    Private Sub projApp_ProjectBeforeTaskChange(tsk As Microsoft.Office.Interop.MSProject.Task, ByVal Field As Microsoft.Office.Interop.MSProject.PjField, NewVal As Object, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeTaskChange
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lists the resources on the task that have reviewed hours near their assignment dates, sums
    ''' all returned hours and asks before the task is deleted; it is switched by its own
    ''' TaskDelAlaram setting.
    ''' </summary>
    Private Sub projApp_ProjectBeforeTaskDelete(tsk As Microsoft.Office.Interop.MSProject.Task, ByRef Cancel As System.Boolean) Handles projApp.ProjectBeforeTaskDelete
        If Not My.Settings.TaskDelAlaram Or Not BConnected Or mylicense.Daysleft < 0 Or Not Projectisonline Then Exit Sub
        Try
            Dim ProjGuid As String = ""
            ProjGuid = getProjectGuid()
            If ProjGuid = "" Then
                Throw New ApplicationException("Project ID is not found... Please load a project from Projectserver ...")
            End If
            Dim dt As ProjTool.ProjectWebSvc.ProjectTeamDataSet.ProjectTeamDataTable
            dt = ProjTool.Adeptressource.LoadProjectResources(ProjGuid)
            Dim strResources As String = ""
            Dim actual As Decimal = 0
            For Each asg As Microsoft.Office.Interop.MSProject.Assignment In tsk.Assignments()
                Dim actual1 As Decimal = 0
                Dim r As String, t As String
                r = asg.ResourceGuid
                t = asg.TaskGuid
                If ProjTool.AdeptTimeSheet.ReadReviewedTimeSheet(r, ProjGuid, t, DateAdd(DateInterval.Day, -14, asg.Start), DateAdd(DateInterval.Day, 14, asg.Finish), actual1) Then
                    strResources = strResources & asg.ResourceName & ","
                End If
                actual = actual + actual1
            Next
            If strResources.Equals(String.Empty) = False Then
                ' Same trailing-comma trim as in the resource handlers, leaving a comma-separated
                ' list of resource names.
                strResources = Left(strResources, strResources.Length - 1)
                If MsgBox("Task: " & tsk.Name & " - The Ressource(s) (" & strResources & ") has Actual (" & Math.Round(actual, 2).ToString & ") hours in PWA, are you sure you want to delete ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Cancel = True
                End If
            End If

        Catch ex As ApplicationException
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fills imgList with the single icon loaded from the folder of the add-in assembly; the Smart
    ''' Open buttons use it at index 0.
    ''' </summary>
    Private Sub LoadIcons()
        ' CodeBase is a URI, so GetDirectoryName returns something like "file:/opt/Addin"; the
        ' Replace strips the "file:" prefix to leave a plain folder path.
        AppPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        AppPath = AppPath.Replace("file:", "")

        ' Load all the graphics files used as form icons.
        Dim picFileName As String = AppPath & "\folder-explorer.ico"
        Dim icon As Icon
        ' Throws if folder-explorer.ico is missing from that folder; SetCommandBar's catch then
        ' skips SetAllCommands.
        icon = New Icon(picFileName)
        imgList.Images.Add(icon)
    End Sub

    ''' <summary>
    ''' Reads Debug.xml from beside the assembly and resets licence data when its /Data/Status node
    ''' contains "1".
    ''' </summary>
    Private Sub Reset()
        Dim doc As Xml.XmlDocument
        AppPath = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        AppPath = AppPath.Replace("file:", "")
        Dim docfilename As String = AppPath & "\Debug.xml"
        doc = New Xml.XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities referenced by the file.
        doc.XmlResolver = Nothing
        doc.Load(docfilename)

        If doc.SelectSingleNode("//Data/Status").InnerText = "1" Then
            mylicense.resetall()
        End If
    End Sub

    ''' <summary>
    ''' Both extra Smart Open buttons run the same openSmart path as the popup entry, so they share
    ''' its checks and dialog.
    ''' </summary>
    Private Sub btnOpenSmartAdded_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnOpenSmartAdded.Click
        openSmart()
    End Sub

    Private Sub btnOpenSmartAddedStandard_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnOpenSmartAddedStandard.Click
        openSmart()
    End Sub

    Private Sub btnCustomTemplateButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnCustomTemplateButtons.Click
        ' Modal: the handler waits until the custom fields form closes.
        Dim f As New CustomFields
        f.ShowDialog()
    End Sub

    Private Sub btnReportsButtons_Click(ByVal Ctrl As _
        Office.CommandBarButton, ByRef CancelDefault As Boolean) _
        Handles btnReportsButtons.Click
        Dim f As New Reports
        ' Modeless like the scan form; each click opens another Reports window.
        f.Show()
    End Sub

    Private Sub btnFeedbackButtons_Click(ByVal Ctrl As _
    Office.CommandBarButton, ByRef CancelDefault As Boolean) _
    Handles btnFeedbackButtons.Click

        ' Modal feedback form, created fresh on each click.
        Dim f As New Feedback
        f.ShowDialog()

    End Sub


End Class
