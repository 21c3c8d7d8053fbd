''' <summary>
''' About the author: shows its text; OK closes it.
''' </summary>
Public Class abouttheautor

    Private Sub abouttheautor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblText.Text = "Adept Tool is written by Norvale." & vbCrLf & vbCrLf & "www.norvale.example" & vbCrLf & "support@norvale.example"
    End Sub

End Class
