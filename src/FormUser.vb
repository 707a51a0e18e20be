Imports System.IO

''' <summary>
''' Edits one user record in the users file. The form caption picks the mode: "Add User" inserts a
''' new record, and any other caption updates the record whose Username matches the text box.
''' </summary>
Public Class FormUser
    ''' <summary>
    ''' On update, this creator name is carried unchanged into the rewritten record, so editing a
    ''' user never changes who first made it.
    ''' </summary>
    Public last_make_username As String
    ''' <summary>
    ''' On update, the creation timestamp is kept the same way, and only the amend date is
    ''' refreshed.
    ''' </summary>
    Public last_make_date As String
    ''' <summary>
    ''' This password is written back whenever the change-password box is unchecked, in either mode,
    ''' so it must hold the current value before Save is pressed in that state.
    ''' </summary>
    Public last_password As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The password boxes are editable only while this box is ticked. The same box later decides
    ''' whether the typed password or last_password is stored.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            TextBoxPassword.ReadOnly = False
            TextBoxPasswordAgain.ReadOnly = False
        Else
            TextBoxPassword.ReadOnly = True
            TextBoxPasswordAgain.ReadOnly = True
        End If
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        ' root is joined directly to the relative path, so it must already end with a path
        ' separator.
        Dim file_path As String = root & "system\users.crt"
        Dim rec As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim f_id As String = ""
        enc_special = ""

        ' Every rejected check below follows one pattern: set log, show it, record it through
        ' logUAL, then leave before any record is written, so the file is untouched.
        If Me.Text = "Add User" Then

            If File.Exists(file_path) = True Then
                ' The code treats an empty id from SeekRecord as no match, and any other value as
                ' a name already taken. The lookup is skipped when the file does not exist yet.
                f_id = fw.SeekRecord(file_path, "Username", TextBoxUsername.Text)

                If Not String.IsNullOrEmpty(f_id) Then
                    log = "USER-0001 : Duplicate Username."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                End If
            End If

            If String.IsNullOrEmpty(TextBoxUsername.Text) Then
                log = "USER-0002 : Invalid Username."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If

            If String.IsNullOrEmpty(TextBoxPassword.Text) Then
                log = "USER-0003 : Invalid Password."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If

            ' SelectedItem is Nothing when no role is picked, and IsNullOrEmpty treats that as
            ' empty.
            If String.IsNullOrEmpty(ComboBox1.SelectedItem) Then
                log = "USER-0004 : Invalid Role."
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

            ' Only the lower bound is tested. A password passes when it has at least eight
            ' characters, at least one ASCII letter and at least one digit. For example,
            ' "abcd1234" passes, "abcdefgh" fails for lack of a digit, "abc12" fails on length,
            ' and "abc123!?" passes because other characters are allowed.
            If Not TextBoxPassword.Text.Length >= 8 Then
                log = "USER-0007 : Password has to be 8- 16 alphanumeric characters."
                MsgBox(log)
                logUAL()
                Exit Sub
            Else
                Dim alphabet As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
                Dim digit As String = "1234567890"
                Dim with_alphabet As Boolean = False
                Dim with_digit As Boolean = False

                For Each c In TextBoxPassword.Text.ToCharArray

                    If alphabet.Contains(c.ToString) Then
                        with_alphabet = True
                    End If

                    If digit.Contains(c.ToString) Then
                        with_digit = True
                    End If

                Next

                If Not with_alphabet Or Not with_digit Then
                    log = "USER-0007 : Password has to be 8- 16 alphanumeric characters."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                End If

            End If

            ' Each key is added exactly once, so Dictionary.Add raises no duplicate-key error
            ' here.
            rec.Add("Username", TextBoxUsername.Text)

            If CheckBox1.Checked Then
                rec.Add("Password", TextBoxPassword.Text)
            Else
                rec.Add("Password", last_password)
            End If

            rec.Add("Role", ComboBox1.SelectedItem.ToString)

            If CheckBox2.Checked Then
                rec.Add("Status", "Active")
            Else
                rec.Add("Status", "Inactive")
            End If

            If CheckBox3.Checked Then
                rec.Add("Special", "Yes")
            Else
                rec.Add("Special", "")
            End If

            ' A new user gets the same maker and amender and the same timestamp text. The
            ' timestamp is formatted day first with a 24-hour clock.
            rec.Add("Last Make Username", current_username)
            rec.Add("Last Amend Username", current_username)
            rec.Add("Last Make Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            rec.Add("Last Amend Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))

            fw.InsertRecord(file_path, rec)

        Else

            ' In edit mode the name must already exist. The f_id found here identifies which
            ' record UpdateRecord replaces.
            If File.Exists(file_path) = True Then
                f_id = fw.SeekRecord(file_path, "Username", TextBoxUsername.Text)

                If String.IsNullOrEmpty(f_id) Then
                    log = "User-0006 : Username does not exists."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                End If
            End If

            If String.IsNullOrEmpty(TextBoxUsername.Text) Then
                log = "USER-0002 : Invalid Username."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If

            ' Password rules apply only when a new password is being set. With the box unchecked,
            ' the stored last_password is reused and the password boxes are not validated.
            If String.IsNullOrEmpty(TextBoxPassword.Text) And CheckBox1.Checked Then
                log = "USER-0003 : Invalid Password."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If

            If String.IsNullOrEmpty(ComboBox1.SelectedItem) Then
                log = "USER-0004 : Invalid Role."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If

            If CheckBox1.Checked Then

                If Not TextBoxPassword.Text = TextBoxPasswordAgain.Text Then
                    log = "USER-0005 : New Password and Confirm New Password have to be same."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                End If

                If Not TextBoxPassword.Text.Length >= 8 Then
                    log = "USER-0007 : Password has to be 8- 16 alphanumeric characters."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                Else
                    Dim alphabet As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
                    Dim digit As String = "1234567890"
                    Dim with_alphabet As Boolean = False
                    Dim with_digit As Boolean = False

                    For Each c In TextBoxPassword.Text.ToCharArray

                        If alphabet.Contains(c.ToString) Then
                            with_alphabet = True
                        End If

                        If digit.Contains(c.ToString) Then
                            with_digit = True
                        End If

                    Next

                    If Not with_alphabet Or Not with_digit Then
                        log = "USER-0007 : Password has to be 8- 16 alphanumeric characters."
                        MsgBox(log)
                        logUAL()
                        Exit Sub
                    End If
                End If

            End If

            rec.Add("Username", TextBoxUsername.Text)

            If CheckBox1.Checked Then
                rec.Add("Password", TextBoxPassword.Text)
            Else
                rec.Add("Password", last_password)
            End If

            rec.Add("Role", ComboBox1.SelectedItem.ToString)

            If CheckBox2.Checked Then
                rec.Add("Status", "Active")
            Else
                rec.Add("Status", "Inactive")
            End If

            If CheckBox3.Checked Then
                rec.Add("Special", "Yes")
            Else
                rec.Add("Special", "")
            End If

            ' The maker fields come from the values loaded for this user, not from the current
            ' user. The amend fields record who saved now.
            rec.Add("Last Make Username", last_make_username)
            rec.Add("Last Amend Username", current_username)
            rec.Add("Last Make Date", last_make_date)
            rec.Add("Last Amend Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))

            fw.UpdateRecord(file_path, f_id, rec)

        End If

        ' This is reached only after a successful insert or update, and the form then closes
        ' itself.
        log = "USER-0011 : Username successfully saved."
        MsgBox(log)
        logUAL()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the field loses focus, colons, apostrophes and double quotes are stripped, then
    ''' surrounding spaces are trimmed. For example, jo:"e typed with spaces around it becomes joe.
    ''' </summary>
    Private Sub TextBoxUsername_LostFocus(sender As Object, e As EventArgs) Handles TextBoxUsername.LostFocus
        TextBoxUsername.Text = TextBoxUsername.Text.Replace(":", "")
        TextBoxUsername.Text = TextBoxUsername.Text.Replace("'", "")
        TextBoxUsername.Text = TextBoxUsername.Text.Replace("""", "").Trim
    End Sub
End Class
