''' <summary>
''' Shown by FormOperation's TimerPid after 60 minutes without activity, while FormOperation is
''' hidden. The user goes on by entering the password again, or logs out; closing it logs out.
''' </summary>
Public Class FormSession

    Private Sub ButtonContinue_Click(sender As Object, e As EventArgs) Handles ButtonContinue.Click
        If TextBoxPassword.Text <> current_password Then
            log = "MAIN-0002 : Invalid username and/ or password."
            MsgBox(log)
            logSEL()
            Exit Sub
        End If
        TextBoxPassword.Text = ""
        ' Renewed before FormOperation shows, or the next tick would hide it again.
        current_logintime = Now
        Me.Hide()
        FormOperation.Show()
    End Sub

    Private Sub ButtonBack_Click(sender As Object, e As EventArgs) Handles ButtonBack.Click
        TextBoxPassword.Text = ""
        FormOperation.logout()
    End Sub

    Private Sub FormSession_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            ButtonBack.PerformClick()
        End If
    End Sub
End Class
