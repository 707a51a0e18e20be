Imports System.IO

Public Class FormRole
    ''' <summary>
    ''' Used only on edit, where they are written back unchanged so the role keeps its original
    ''' creator and creation date while the amend fields take the current user and time.
    ''' </summary>
    Public last_make_username As String
    Public last_make_date As String

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the role into roles.crt. Permission holds the name of every ticked permission box in
    ''' braces, e.g. "{CheckBoxPDMv}{CheckBoxRv}", as UpdateRole and the login read it.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim file_path As String = root & "system\roles.crt"
        Dim rec As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim f_id As String = ""
        ' roles.crt is a shared file, so it is read and written with enc_special empty.
        enc_special = ""

        If String.IsNullOrEmpty(TextBoxRole.Text) Then
            log = "ROLE-0002 : Invalid Role."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        ' An empty f_id means no role has this name. It decides the duplicate and missing checks
        ' below and is the record replaced on edit.
        f_id = fw.SeekRecord(file_path, "Role", TextBoxRole.Text)

        ' The mode comes from the window title: "Add Role" inserts, and any other title edits an
        ' existing role.
        If Me.Text = "Add Role" And Not String.IsNullOrEmpty(f_id) Then
            log = "ROLE-0001 : Duplicate Role."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        If Me.Text <> "Add Role" And String.IsNullOrEmpty(f_id) Then
            log = "ROLE-0006 : Role does not exists."
            MsgBox(log)
            logUAL()
            Exit Sub
        End If

        Dim permission As String = ""
        ' Only checkboxes placed directly on the form are scanned, in Controls order. CheckBox1 is
        ' skipped because it sets Status, not a permission.
        For Each c As Control In Me.Controls
            If TypeOf c Is CheckBox AndAlso c IsNot CheckBox1 AndAlso CType(c, CheckBox).Checked Then
                permission &= "{" & c.Name & "}"
            End If
        Next

        rec.Add("Role", TextBoxRole.Text)
        rec.Add("Permission", permission)

        If CheckBox1.Checked Then
            rec.Add("Status", "Active")
        Else
            rec.Add("Status", "Inactive")
        End If

        ' Both dates use the format day/month/year with 24-hour time, the same format the edit
        ' path keeps in last_make_date.
        If Me.Text = "Add Role" Then
            rec.Add("Last Make Username", current_username)
            rec.Add("Last Amend Username", current_username)
            rec.Add("Last Make Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            rec.Add("Last Amend Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            fw.InsertRecord(file_path, rec)
        Else
            rec.Add("Last Make Username", last_make_username)
            rec.Add("Last Amend Username", current_username)
            rec.Add("Last Make Date", last_make_date)
            rec.Add("Last Amend Date", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
            fw.UpdateRecord(file_path, f_id, rec)
        End If

        log = "ROLE-0011 : Role successfully saved."
        MsgBox(log)
        logUAL()

        Me.Close()
    End Sub

    Private Sub TextBoxRole_LostFocus(sender As Object, e As EventArgs) Handles TextBoxRole.LostFocus
        ' Colons, apostrophes and double quotes are removed, then the text is trimmed. For
        ' example, " Admin:'x' " becomes "Adminx".
        TextBoxRole.Text = TextBoxRole.Text.Replace(":", "")
        TextBoxRole.Text = TextBoxRole.Text.Replace("'", "")
        TextBoxRole.Text = TextBoxRole.Text.Replace("""", "").Trim
    End Sub
End Class
