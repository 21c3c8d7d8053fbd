''' <summary>
''' About Adept Tool: shows its text; OK closes it.
''' </summary>
Public Class about

    Private Sub about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblText.Text = "Adept Tool" & vbCrLf & "Version " & versionNumber & vbCrLf & vbCrLf & "Add-in for Microsoft Project 2007 and Project Server: Smart Open, Scan Project, Reports, Workspace Templates and Alerts."
    End Sub

End Class
