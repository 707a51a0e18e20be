Imports System.IO

Public Class FormCP
    Public last_make_username As String
    Public last_make_date As String
    Public last_role As String
    Public last_status As String
    Public last_special As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes without saving or logging.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the new password with FormUser's rules. The user's record is read here, since the
    ''' first-login path opens this dialog without setting the last_* fields; Role, Status, Special
    ''' and Last Make are kept. The user is recorded in cp.crt so that the next login skips this.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim file_path As String = root & "system\users.crt"
        Dim cp_path As String = root & "system\cp.crt"
        Dim rec As Dictionary(Of String, String) = New Dictionary(Of String, String)
        ' From here on, both files are read and written under the "" variant.
        enc_special = ""

        If String.IsNullOrEmpty(TextBoxPassword.Text) Then
            log = "USER-0003 : Invalid Password."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        If Not TextBoxPassword.Text = TextBoxPasswordAgain.Text Then
            log = "USER-0005 : New Password and Confirm New Password have to be same."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        ' Needs 8 or more characters with at least one ASCII letter and one digit: "abcdefg1"
        ' passes, but "abcdefgh" and "1234567" do not.
        If TextBoxPassword.Text.Length < 8 Or Not TextBoxPassword.Text Like "*[a-zA-Z]*" Or Not TextBoxPassword.Text Like "*[0-9]*" Then
            log = "USER-0007 : Password has to be 8- 16 alphanumeric characters."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        ' The search decrypts every line under the "" variant only, so a user stored under another
        ' variant is not found.
        Dim f_id As String = fw.SeekRecord(file_path, "Username", current_username)
        ' ReadRecord gives an empty dictionary for "", so this runs safely even before the check
        ' below.
        Dim user = fr.ReadRecord(f_id)
        If String.IsNullOrEmpty(f_id) Then
            log = "User-0006 : Username does not exists."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        rec.Add("Username", current_username)
        rec.Add("Password", TextBoxPassword.Text)
        ' A field missing from the stored record is written as "", not left out.
        For Each key In {"Role", "Status", "Special", "Last Make Username"}
            rec.Add(key, If(user.ContainsKey(key), user(key), ""))
        Next
        rec.Add("Last Amend Username", current_username)
        rec.Add("Last Make Date", If(user.ContainsKey("Last Make Date"), user("Last Make Date"), ""))
        ' Day first with a 24-hour clock, the same format as Last Make Date in cp.crt below.
        rec.Add("Last Amend Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        ' f_id is the record's whole plain text, which UpdateRecord uses as its key, so only that
        ' exact line is replaced.
        fw.UpdateRecord(file_path, f_id, rec)

        ' A user already in cp.crt gets no second line on later changes.
        If String.IsNullOrEmpty(fw.SeekRecord(cp_path, "Username", current_username)) Then
            Dim cp As New Dictionary(Of String, String)
            cp.Add("Username", current_username)
            cp.Add("Last Make Username", current_username)
            cp.Add("Last Make Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            fw.InsertRecord(cp_path, cp)
        End If

        ' Session state changes only after users.crt has been written.
        current_cp = True
        current_password = TextBoxPassword.Text
        TextBoxPassword.Text = ""
        TextBoxPasswordAgain.Text = ""

        log = "CP-0011 : Password successfully changed."
        MsgBox(log)
        logUAL()

        Me.Close()
    End Sub
End Class
