''' <summary>
''' Tell a Friend: a message about Adept Tool is handed to the user's mail program, addressed to
''' the friend.
''' </summary>
Public Class Tellafriend

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        If txtEmail.Text.Trim = "" Or txtName.Text.Trim = "" Then
            MsgBox("Please fill in your friend's e-mail and your name.", MsgBoxStyle.Information, "Tell a Friend")
            Exit Sub
        End If
        Try
            Process.Start("mailto:" & txtEmail.Text.Trim & "?subject=" & Uri.EscapeDataString("Adept Tool") & "&body=" & Uri.EscapeDataString("Hi," & vbCrLf & vbCrLf & "Have a look at Adept Tool, an add-in for Microsoft Project: www.norvale.example" & vbCrLf & vbCrLf & txtName.Text.Trim))
        Catch ex As Exception
            MsgBox("Your mail program could not be opened: " & ex.Message, MsgBoxStyle.Exclamation)
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
