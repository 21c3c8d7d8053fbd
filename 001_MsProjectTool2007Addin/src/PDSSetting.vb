''' <summary>
''' A dialog for server connection settings. On load it fills the URL, user name, password and
''' trusted flag from My.Settings, and uses the active project's server URL when the stored URL is
''' empty. On submit it writes the fields back, passing the password through ProtectPassword, saves
''' them, then calls general.login. The trusted checkbox turns the user name and password fields on
''' and off.
''' </summary>
Public Class PDSSetting

    Private Sub useTrusted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles useTrusted.CheckedChanged
        ' Both credential fields are disabled while the box is checked, but Button1_Click still
        ' saves whatever text they hold.
        dbName.Enabled = Not useTrusted.Checked
        dbPassword.Enabled = Not useTrusted.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            'save the settings
            My.Settings.ProjectURL = URLName.Text
            My.Settings.ProjectUserName = dbName.Text
            My.Settings.ProjectPassword = ProtectPassword(dbPassword.Text)
            My.Settings.ProjectTrusted = useTrusted.Checked

            ' Settings are saved before the login attempt, so they stay saved even if the login
            ' fails or throws.
            My.Settings.Save()

            Cursor = Cursors.WaitCursor

            ' The dialog answers OK only once the login has worked; else it stays open.
            If general.login Then
                Me.Cursor = Cursors.Default
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If

        Catch ex As Exception
            ' Any exception from saving or logging in ends here, where only the status value 1
            ' records it, and the dialog stays open.
            ProjTool.Program.loginStatus = 1
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub PDSSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            URLName.Text = My.Settings.ProjectURL
            dbName.Text = My.Settings.ProjectUserName
            dbPassword.Text = SavedPassword()
            useTrusted.Checked = My.Settings.ProjectTrusted

            'set default value for url name
            If URLName.Text.Equals("") Then
                ' If this lookup throws, the empty catch leaves the fields already set as they
                ' are.
                URLName.Text = GlobalData.objmsp.CurrProject.ActiveProject.ServerURL
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New PDSSetting
        frm.ShowDialog()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Setting DialogResult makes the caller's ShowDialog return Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
