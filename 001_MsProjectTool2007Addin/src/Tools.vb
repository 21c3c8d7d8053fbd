' Lets the user set three deletion-alarm options, stored in My.Settings, and a "Show Project
' Summary" view option, stored in the current user's registry under the MS Project 12.0 view
' options. Load first waits for a connection, then copies the stored values into the checkboxes
' and finally sets FormisLoaded. Each CheckedChanged handler checks that flag, so the values Load
' copies in are not saved back and show no message. Only later clicks by the user save a value.
Imports Microsoft.Office.Interop.MSProject

Public Class Tools
    Private PMDATA As DataTable
    Private PM As DataTable = Nothing
    Private ProjMan As String = "TBD"
    Private ProjManID As Integer = 0
    ''' <summary>
    ''' Stays False if Load returns early or throws, and then every guarded handler ignores checkbox
    ''' changes.
    ''' </summary>
    Private FormisLoaded As Boolean = False

    Private Sub Tools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            AssDelAlarm.Checked = My.Settings.AssDelAlarm
            TaskDelAlaram.Checked = My.Settings.TaskDelAlaram
            ResDelAlarm.Checked = My.Settings.ResDelAlarm
            ' Keeps showing readLoad until BConnected becomes true; a Cancel result closes the
            ' form before any registry access.
            Do While Not BConnected
                If readLoad(True) = Windows.Forms.DialogResult.Cancel Then
                    Me.Close()
                    Return
                End If
            Loop
            If Not BConnected Then Return
            ' If the value is missing, Load writes 0 and the checkbox keeps its designer state;
            ' otherwise the stored value sets the checkbox.
            Dim rmv = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", Nothing)
            If IsNothing(rmv) Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", 0)
            Else
                Me.showprojectsummary.Checked = rmv
            End If
            FormisLoaded = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TaskDelAlaram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskDelAlaram.CheckedChanged
        If Not FormisLoaded Then Return
        ' Saves the settings immediately, so each click is kept even if the form is then closed.
        My.Settings.TaskDelAlaram = TaskDelAlaram.Checked
        My.Settings.Save()
        MsgBox("Alarm Saved")
    End Sub

    Private Sub ResDelAlarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResDelAlarm.CheckedChanged
        If Not FormisLoaded Then Return
        My.Settings.ResDelAlarm = ResDelAlarm.Checked
        My.Settings.Save()
        MsgBox("Alarm Saved")
    End Sub

    Private Sub AssDelAlarm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssDelAlarm.CheckedChanged
        If Not FormisLoaded Then Return
        My.Settings.AssDelAlarm = AssDelAlarm.Checked
        My.Settings.Save()
        MsgBox("Alarm Saved")
    End Sub

    Private Sub pmList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub taskbeforeproject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub showprojectsummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showprojectsummary.CheckedChanged
        If Not FormisLoaded Then Return
        Try
            If Me.showprojectsummary.Checked Then
                ' Writes 1 when checked and 0 when unchecked, the same value Load reads; any
                ' exception from the write shows the administrator message instead.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", 1)
            Else
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\MS Project\Options\View", "Show Project Summary", 0)
            End If
            MsgBox("Settings Saved. You must restart the Project Proffesional in order the setting takes affect. ", MsgBoxStyle.Information, "Restart is required")
        Catch ex As Exception
            MsgBox("Could not change settings, you must be logged in as administrator into your computer in order to change this setting")
        End Try
    End Sub
End Class
