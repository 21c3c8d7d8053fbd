''' <summary>
''' Send Feed Back: the message is handed to the user's mail program, addressed to the author.
''' </summary>
Public Class Feedback

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtMessage.Text.Trim = "" Then
            MsgBox("Please write your feedback first.", MsgBoxStyle.Information, "Send Feed Back")
            Exit Sub
        End If
        Try
            Process.Start("mailto:support@norvale.example?subject=" & Uri.EscapeDataString("Adept Tool " & versionNumber & " feedback") & "&body=" & Uri.EscapeDataString(txtMessage.Text))
        Catch ex As Exception
            MsgBox("Your mail program could not be opened: " & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
