' Handles HTML element events from the operation form's embedded browser pages to add, edit and
' delete users, roles and per-user favourites. Each handler gets a record key by stripping a fixed
' prefix from the clicked element's Name and reads the record through SeekRecord and ReadRecord.
' It then either fills a shared dialog form (FormUser, FormRole, FormFavourite) and shows it
' modally, or asks for confirmation and deletes the record. When the dialog closes or the deletion
' ends, the matching Load routines run again so the listed data reflects the change. The field
' enc_special is set to current_special while the per-user favourite table is accessed and reset
' to empty afterwards; the user and role delete handlers set it empty before touching their system
' tables.
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets FormRole to a blank state by emptying the role name and unchecking every check box,
    ''' so ticks from a previously shown role do not carry over into a new one.
    ''' </summary>
    Private Sub CleanRoleForm()
        ' ReadOnly is reset to False so a new role name can be typed.
        FormRole.TextBoxRole.ReadOnly = False
        FormRole.TextBoxRole.Text = ""

        FormRole.CheckBoxPDMv.Checked = False
        FormRole.CheckBoxPDMae.Checked = False
        FormRole.CheckBoxPDMep.Checked = False
        FormRole.CheckBoxJDMv.Checked = False
        FormRole.CheckBoxJDMae.Checked = False
        FormRole.CheckBoxJDMep.Checked = False
        FormRole.CheckBoxRv.Checked = False
        FormRole.CheckBoxRep.Checked = False
        FormRole.CheckBoxUALv.Checked = False
        FormRole.CheckBoxUALep.Checked = False
        FormRole.CheckBoxSELv.Checked = False
        FormRole.CheckBoxSELep.Checked = False
        FormRole.CheckBoxEPFv.Checked = False
        FormRole.CheckBoxEPFae.Checked = False
        FormRole.CheckBoxEPFep.Checked = False
        FormRole.CheckBoxEJFv.Checked = False
        FormRole.CheckBoxEJFae.Checked = False
        FormRole.CheckBoxEJFep.Checked = False
        FormRole.CheckBoxASv.Checked = False
        FormRole.CheckBoxASae.Checked = False
        FormRole.CheckBoxASep.Checked = False
        FormRole.CheckBoxPFVv.Checked = False
        FormRole.CheckBoxPFVep.Checked = False
        FormRole.CheckBoxJFVv.Checked = False
        FormRole.CheckBoxJFVep.Checked = False
        FormRole.CheckBoxFOv.Checked = False
        FormRole.CheckBoxFOae.Checked = False
        FormRole.CheckBoxMFv.Checked = False
        FormRole.CheckBoxMFae.Checked = False
        FormRole.CheckBoxMFep.Checked = False
        FormRole.CheckBoxJFv.Checked = False
        FormRole.CheckBoxJFae.Checked = False
        FormRole.CheckBoxJFep.Checked = False
        FormRole.CheckBoxMDMae.Checked = False
        FormRole.CheckBoxMDMep.Checked = False
        FormRole.CheckBoxMDMv.Checked = False
        FormRole.CheckBoxMFae.Checked = False
        FormRole.CheckBoxMFep.Checked = False
        FormRole.CheckBoxMFMae.Checked = False
        FormRole.CheckBoxMFMep.Checked = False
        FormRole.CheckBoxMFMv.Checked = False
        FormRole.CheckBoxBRv.Checked = False
        FormRole.CheckBoxBRep.Checked = False
        FormRole.CheckBox1.Checked = False
    End Sub

    ''' <summary>
    ''' Prepares FormUser for a new account: the username is editable, CheckBox1 is forced on and
    ''' locked, CheckBox2 is preset on, and the make/amend labels are hidden because a new record
    ''' has no history. ShowDialog blocks until the dialog closes, so LoadASUser runs only after
    ''' anything the dialog did.
    ''' </summary>
    Private Sub AddUser(sender As Object, e As HtmlElementEventArgs)
        CleanUserForm()
        FormUser.Text = "Add User"
        FormUser.TextBoxUsername.ReadOnly = False
        FormUser.CheckBox1.Checked = True
        FormUser.CheckBox1.Enabled = False
        FormUser.CheckBox2.Checked = True
        FormUser.LabelPDMmake.Visible = False
        FormUser.LabelPDMamend.Visible = False
        LoadUserRoles()
        FormUser.ShowDialog()
        ' DoEvents lets pending window messages, such as repaints after the dialog closes, run
        ' before the list is reloaded.
        Application.DoEvents()

        LoadASUser()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The key comes from the element name: an element named "deleteuseralice" yields the username
    ''' "alice", which is matched against the Username field of the users table.
    ''' </summary>
    Private Sub DeleteUser(sender As Object, e As HtmlElementEventArgs)
        Dim welem As HtmlElement = sender
        enc_special = ""

        Dim rec As String
        Dim dic As Dictionary(Of String, String)

        Dim table As String = root + "system\users.crt"
        rec = fw.SeekRecord(table, "Username", welem.Name.Replace("deleteuser", ""))
        dic = fr.ReadRecord(rec)
        ' The dictionary lookup sits inside Try, so a record with no Username entry throws
        ' KeyNotFoundException and goes to the catch, which shows the message and calls logUAL
        ' instead of deleting. Answering No deletes nothing.
        Try
            If MsgBox("Are you sure to remove " + dic("Username") + "?", vbYesNo, "Remove User") = MsgBoxResult.Yes Then
                ' The record is sought again by the same key, and the value returned is what
                ' DeleteRecord receives.
                Dim recid As String = fw.SeekRecord(table, "Username", welem.Name.Replace("deleteuser", ""))
                fw.DeleteRecord(table, recid)
            End If
        Catch ex As Exception
            log = "OP-0000 : Favourite deleted, record not found."
            MsgBox(log)
            logUAL()
        End Try

        ' The user list is reloaded whatever the outcome.
        LoadASUser()
    End Sub

    ''' <summary>
    ''' Opens FormUser in edit mode: the username and both password boxes are read-only, and
    ''' CheckBox1 is unlocked and cleared. For example, element "updateuserbob" loads Username "bob"
    ''' and titles the dialog "Edit User - bob".
    ''' </summary>
    Private Sub UpdateUser(sender As Object, e As HtmlElementEventArgs)
        CleanUserForm()
        FormUser.CheckBox1.Checked = False
        FormUser.TextBoxPassword.ReadOnly = True
        FormUser.TextBoxPasswordAgain.ReadOnly = True

        Dim welem As HtmlElement = sender
        FormUser.TextBoxUsername.ReadOnly = True
        FormUser.CheckBox1.Enabled = True
        FormUser.LabelPDMmake.Visible = True
        FormUser.LabelPDMamend.Visible = True

        Dim rec As String = fw.SeekRecord(root + "system\users.crt", "Username", welem.Name.Replace("updateuser", ""))
        Dim dic As Dictionary(Of String, String) = fr.ReadRecord(rec)

        LoadUserRoles()

        Try
            FormUser.LabelPDMmake.Text = "Last Make by " + dic("Last Make Username") + "  " + dic("Last Make Date")
            FormUser.LabelPDMamend.Text = "Last Amend by " + dic("Last Amend Username") + "  " + dic("Last Amend Date")
            FormUser.last_make_username = dic("Last Make Username")
            FormUser.last_make_date = dic("Last Make Date")
        Catch ex As Exception
            FormUser.LabelPDMmake.Text = ""
            FormUser.LabelPDMamend.Text = ""
            FormUser.last_make_username = ""
            FormUser.last_make_date = ""
        End Try

        ' Password, Username, Role and Status are read outside any Try, so a record missing one of
        ' them ends this handler before the dialog is shown. last_password keeps the stored value
        ' for the dialog.
        FormUser.last_password = dic("Password")
        FormUser.TextBoxUsername.Text = dic("Username")
        FormUser.ComboBox1.SelectedItem = dic("Role")
        ' Any Status other than "Active", including an empty one, leaves CheckBox2 unchecked.
        If dic("Status") = "Active" Then
            FormUser.CheckBox2.Checked = True
        Else
            FormUser.CheckBox2.Checked = False

        End If

        ' Special is optional. If it is absent, the exception is swallowed and CheckBox3 keeps the
        ' state CleanUserForm left.
        Try

            If dic("Special") = "Yes" Then
                FormUser.CheckBox3.Checked = True
            Else
                FormUser.CheckBox3.Checked = False
            End If
        Catch ex As Exception

        End Try

        Try
            FormUser.ComboBox1.SelectedItem = dic("Role")
        Catch ex As Exception

        End Try
        FormUser.Text = "Edit User - " + welem.Name.Replace("updateuser", "")
        FormUser.ShowDialog()
        Application.DoEvents()
        LoadASUser()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Calls init on FormFavourite first, then empties the nine text boxes. ComboBoxMFrbi is not
    ''' cleared by these lines.
    ''' </summary>
    Public Sub CleanFavouriteForm()
        FormFavourite.init()

        FormFavourite.TextBoxMFbn.Text = ""
        FormFavourite.TextBoxMFba.Text = ""
        FormFavourite.TextBoxMFamount.Text = ""
        FormFavourite.TextBoxMFpd.Text = ""
        FormFavourite.TextBoxMFrr.Text = ""
        FormFavourite.TextBoxMFnic.Text = ""
        FormFavourite.TextBoxMFoic.Text = ""
        FormFavourite.TextBoxMFbrn.Text = ""
        FormFavourite.TextBoxMFpn.Text = ""

    End Sub

    ''' <summary>
    ''' ShowDialog blocks, and both LoadMFFavourite and LoadGridFavourite rerun afterwards so both
    ''' views pick up a saved favourite.
    ''' </summary>
    Private Sub AddFavourite(sender As Object, e As HtmlElementEventArgs)
        CleanFavouriteForm()
        FormFavourite.Text = "Add Favourite"
        FormFavourite.ShowDialog()
        Application.DoEvents()

        LoadMFFavourite()
        LoadGridFavourite()
        Application.DoEvents()
    End Sub

    Private Sub DeleteFavourite(sender As Object, e As HtmlElementEventArgs)
        Dim welem As HtmlElement = sender
        enc_special = current_special

        Dim rec As String
        Dim dic As Dictionary(Of String, String)

        Dim table As String = root + "system\" + current_username + "_favourite.crt"
        rec = fw.SeekRecord(table, "id", welem.Name.Replace("deletefavourite", ""))
        dic = fr.ReadRecord(rec)
        Try
            ' The prompt shows the TextBoxMFbn and TextBoxMFba fields; a record missing either one
            ' goes to the catch and is logged.
            If MsgBox("Are you sure to remove " + dic("TextBoxMFbn") + " - " + dic("TextBoxMFba"), vbYesNo, "Remove Favourite") = MsgBoxResult.Yes Then
                Dim recid As String = fw.SeekRecord(table, "id", welem.Name.Replace("deletefavourite", ""))
                fw.DeleteRecord(table, recid)
                MsgBox("Favourite successfully deleted.")
            End If
        Catch ex As Exception
            log = "OP-0000 : Favourite deleted, record not found."
            MsgBox(log)
            logUAL()
        End Try
        enc_special = ""
        LoadMFFavourite()
        LoadGridFavourite()
    End Sub

    ''' <summary>
    ''' Bulk delete driven by check boxes in WebBrowserMF with ids checkbox1 to checkbox10000; ids
    ''' past 10000 are never examined. The first loop only decides whether any box is checked and
    ''' stops at the first one found.
    ''' </summary>
    Private Sub DeleteFavourites(sender As Object, e As HtmlElementEventArgs)
        Dim welem As HtmlElement = sender
        Dim chosen As Boolean = False

        For i = 1 To 10000
            If Not WebBrowserMF.Document.GetElementById("checkbox" & i) Is Nothing Then
                If WebBrowserMF.Document.GetElementById("checkbox" & i).GetAttribute("checked") Then
                    chosen = True
                    Exit For
                End If
            End If
        Next

        ' With nothing selected, the handler leaves before enc_special is changed or the lists are
        ' reloaded.
        If chosen = False Then
            MsgBox("Please select a record to remove.")
            Exit Sub
        Else
            enc_special = current_special
            ' Answering No resets enc_special before leaving, matching the reset at the normal
            ' end.
            If MsgBox("Are you sure to remove selected record(s)?", vbYesNo, "Remove Favourite") = MsgBoxResult.No Then
                enc_special = ""
                Exit Sub
            End If

            Dim table As String = root + "system\" + current_username + "_favourite.crt"
            Dim rec As String = ""

            ' In the second pass, each checked box's value attribute is the record id. Every
            ' deletion has its own Try, so a failing record shows the message and the loop goes on
            ' with the rest.
            For i = 1 To 10000
                If Not WebBrowserMF.Document.GetElementById("checkbox" & i) Is Nothing Then
                    If WebBrowserMF.Document.GetElementById("checkbox" & i).GetAttribute("checked") Then
                        rec = fw.SeekRecord(table, "id", WebBrowserMF.Document.GetElementById("checkbox" & i).GetAttribute("value"))
                        Dim dic As Dictionary(Of String, String) = fr.ReadRecord(rec)
                        Try
                            Dim recid As String = fw.SeekRecord(table, "id", WebBrowserMF.Document.GetElementById("checkbox" & i).GetAttribute("value"))
                            fw.DeleteRecord(table, recid)
                        Catch ex As Exception
                            log = "OP-0000 : Favourite deleted, record not found."
                            MsgBox(log)
                            logUAL()
                        End Try

                    End If
                End If
            Next
            ' This message appears after the loop even if some individual deletions failed.
            MsgBox("Favourites successfully deleted.")
        End If
        enc_special = ""
        LoadMFFavourite()
        LoadGridFavourite()

    End Sub

    Private Sub UpdateFavourite(sender As Object, e As HtmlElementEventArgs)
        Try

            CleanFavouriteForm()
            Dim welem As HtmlElement = sender

            enc_special = current_special
            Dim rec As String = fw.SeekRecord(root & "system\" + current_username + "_favourite.crt", "id", welem.Name.Replace("updatefavourite", ""))
            Dim dic As Dictionary(Of String, String) = fr.ReadRecord(rec)

            FormFavourite.oid = dic("id")

            FormFavourite.TextBoxMFbn.Text = dic("TextBoxMFbn")
            FormFavourite.TextBoxMFba.Text = dic("TextBoxMFba")
            FormFavourite.TextBoxMFamount.Text = dic("TextBoxMFamount")
            ' A stored ComboBoxMFrbi value that cannot be selected is ignored.
            Try
                FormFavourite.ComboBoxMFrbi.SelectedItem = dic("ComboBoxMFrbi")
            Catch ex As Exception

            End Try

            FormFavourite.TextBoxMFpd.Text = dic("TextBoxMFpd")
            FormFavourite.TextBoxMFrr.Text = dic("TextBoxMFrr")
            FormFavourite.TextBoxMFnic.Text = dic("TextBoxMFnic")
            FormFavourite.TextBoxMFoic.Text = dic("TextBoxMFoic")
            FormFavourite.TextBoxMFbrn.Text = dic("TextBoxMFbrn")
            FormFavourite.TextBoxMFpn.Text = dic("TextBoxMFpn")
            ' enc_special is cleared once every field has been copied, before the dialog opens.
            enc_special = ""
            FormFavourite.Text = "Edit Favourite - " + welem.Name.Replace("updatefavourite", "")
            FormFavourite.ShowDialog()
            Application.DoEvents()
        Catch ex As Exception

        End Try
        LoadMFFavourite()
        LoadGridFavourite()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Starts from CleanRoleForm, presets CheckBox1 on and hides the make/amend labels, then
    ''' reloads the role list after the modal dialog closes.
    ''' </summary>
    Private Sub AddRole(sender As Object, e As HtmlElementEventArgs)
        CleanRoleForm()
        FormRole.Text = "Add Role"
        FormRole.CheckBox1.Checked = True
        FormRole.LabelPDMmake.Visible = False
        FormRole.LabelPDMamend.Visible = False
        FormRole.ShowDialog()
        Application.DoEvents()

        LoadASRole()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Element "deleterolemanager" selects Role "manager" in roles.crt. It follows the same
    ''' confirm-or-catch pattern as DeleteUser, and the role list is reloaded either way.
    ''' </summary>
    Private Sub DeleteRole(sender As Object, e As HtmlElementEventArgs)
        Dim welem As HtmlElement = sender
        enc_special = ""

        Dim rec As String
        Dim dic As Dictionary(Of String, String)

        Dim table As String = root + "system\roles.crt"
        rec = fw.SeekRecord(table, "Role", welem.Name.Replace("deleterole", ""))
        dic = fr.ReadRecord(rec)
        Try
            If MsgBox("Are you sure to remove " + dic("Role"), vbYesNo, "Remove Role") = MsgBoxResult.Yes Then
                Dim recid As String = fw.SeekRecord(table, "Role", welem.Name.Replace("deleterole", ""))
                fw.DeleteRecord(table, recid)
            End If
        Catch ex As Exception
            log = "OP-0000 : Favourite deleted, record not found."
            MsgBox(log)
            logUAL()
        End Try

        LoadASRole()
    End Sub

End Class
