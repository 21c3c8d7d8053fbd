''' <summary>
''' The start-up splash: shows the add-in's name and a status line (the licence status).
''' </summary>
Public Class SplashAdept

    Private Shared current As SplashAdept

    Friend Sub ShowSplashScreen()
        current = Me
        Me.Show()
        Application.DoEvents()
    End Sub

    Friend Sub SetStatus(ByVal status As String)
        lblStatus.Text = status
        Application.DoEvents()
    End Sub

    Friend Shared Sub CloseForm()
        If current IsNot Nothing Then current.Close()
        current = Nothing
    End Sub

End Class
