Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.MSProject
Module general

    Public counter As Integer = 0
    Public dgProjList As New DataGridView
    ''' <summary>
    ''' Shared license object; checksoftware asks it for its status and opens its splash.
    ''' </summary>
    Friend mylicense As New LicenseManager.AdeptLicense
    Friend LicenceNumber As String = ""

    Function login() As Boolean
        ' Starts as True, but the result is always replaced below, by P12Login's answer or by
        ' False on any exception.
        login = True
        Try
            ProjTool.Program.ProjectServerUrl = My.Settings.ProjectURL
            ProjTool.Program.UserName = My.Settings.ProjectUserName
            ProjTool.Program.Password = SavedPassword()
            ProjTool.Program.IsWindowsAuth = My.Settings.ProjectTrusted
            ' The stored URL is replaced by what SetPortforWindows returns, after ProjectServerUrl
            ' was already set from the old value; the change is not saved here.
            My.Settings.ProjectURL = ProjTool.Program.SetPortforWindows(My.Settings.ProjectURL)
            ProjTool.Program.ClearImpersonation()
            login = ProjTool.Program.P12Login()

        Catch ex As Exception
            login = False
        End Try


    End Function
    ''' <summary>The password as saved in the user settings: protected for the current Windows user.</summary>
    Friend Function ProtectPassword(ByVal password As String) As String
        ' Uses Windows data protection scoped to the current user, so only the same Windows
        ' account can unprotect it; Base64 lets the bytes be stored as a string setting.
        Return Convert.ToBase64String(Security.Cryptography.ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(password), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>The saved password in plain text; one saved before it was protected is read as it stands.</summary>
    Friend Function SavedPassword() As String
        Try
            Return Text.Encoding.UTF8.GetString(Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.ProjectPassword), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' Reached when the setting is not valid Base64 or cannot be unprotected for this user.
            Return My.Settings.ProjectPassword
        End Try
    End Function

    Friend Function checksoftware() As Boolean
        checksoftware = True

        ' Only Expired and Invalid make the result False; BadData and TrialExpired show a message
        ' but keep True, and Warning does nothing.
        Select Case mylicense.checkLicense
            Case LicenseManager.AdeptLicense.Status.BadData
                MsgBox("Unknown License number.")
            Case LicenseManager.AdeptLicense.Status.Expired
                checksoftware = False
            Case LicenseManager.AdeptLicense.Status.Warning
            Case LicenseManager.AdeptLicense.Status.Invalid
                checksoftware = False
            Case LicenseManager.AdeptLicense.Status.TrialExpired
                MsgBox("Your trial of the software is over.")
        End Select


        If checksoftware Then
            mylicense.OpenSplash()
        End If
        ' Settings are saved whatever the license status was.
        My.Settings.Save()

    End Function

    ''' <summary>
    ''' Returns OK unless the project is offline or the settings dialog is cancelled.
    ''' </summary>
    Function readLoad(ByVal backgrond As Boolean) As DialogResult
        readLoad = DialogResult.OK
        Try
            ' Offline there is nothing to connect to, so a caller waiting for the connection stops.
            If Not GlobalData.Projectisonline Then
                readLoad = DialogResult.Cancel
                Exit Function
            End If

            If (Not GlobalData.BConnected) Then
                GlobalData.BConnected = login()
                If GlobalData.BConnected Then
                    ' The project list is loaded only right after a successful login, not when a
                    ' connection already existed.
                    GlobalData.allprojects = ProjTool.project.AdeptReadProjectsList("")
                End If
            End If

            'ask user for he updates its own information and password
            If (Not GlobalData.BConnected) And backgrond Then
                Dim myPDSSetting As New PDSSetting
                readLoad = myPDSSetting.ShowDialog()
                If readLoad = DialogResult.Cancel Then
                    GlobalData.BConnected = False
                Else
                    ' Any result other than Cancel marks the connection as made, without calling
                    ' login again.
                    GlobalData.BConnected = True
                End If
            End If


        Catch ex As Exception
            ' An error clears the connection flag but keeps the result already set, usually OK.
            GlobalData.BConnected = False
            MsgBox(ex.Message)
        End Try
    End Function


End Module
