' Filters keystrokes for grid and text inputs, copies a saved favourite into the current row of
' the payment grid, and renders the user, role and favourite lists as HTML pages inside embedded
' browsers. Each list builder reads lines through fr.ReadFile, parses each line with fr.ReadRecord
' into a field dictionary, applies the filter controls of its panel, and writes one generated page
' with Document.Write after navigating to about:blank. current_permission and current_role decide
' whether action buttons are emitted, and those buttons carry ids and names that encode a counter
' and a record key. The two tab buttons switch panels and rebuild the matching list, and the
' user-form helpers empty FormUser and refill its role list.
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter (code 13), Backspace (code 8) and characters that IsNumeric accepts get through.
    ''' Setting Handled stops any other key from reaching the control, so '7' is kept while 'a' is
    ''' swallowed.
    ''' </summary>
    Public Sub CheckNIC(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' A key is rejected when it appears in the punctuation list or when hasWildCharacters says so,
    ''' given the key text and whether it is a control character. VB's Or does not short-circuit, so
    ''' hasWildCharacters is called for every key, even one already found in the list.
    ''' </summary>
    Public Sub CheckStrictKey(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim meow As String = "`-=[]\;',./~!@#$%^&*¥()_+|}{"":?><"
        Dim wildcharacters As Boolean = meow.Contains(e.KeyChar.ToString)
        Dim stype As String = e.KeyChar.ToString
        Dim isATypicalKey As Boolean = Char.IsControl(e.KeyChar)
        If wildcharacters Or hasWildCharacters(stype, isATypicalKey) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Works like CheckStrictKey, but the list also holds the space and every ASCII letter, so
    ''' digits are what pass this list check; hasWildCharacters still has the final say. Characters
    ''' repeated in the list make no difference to Contains.
    ''' </summary>
    Public Sub CheckStrictDigit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim meow As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-."
        Dim wildcharacters As Boolean = meow.Contains(e.KeyChar.ToString)
        Dim stype As String = e.KeyChar.ToString
        Dim isATypicalKey As Boolean = Char.IsControl(e.KeyChar)
        If wildcharacters Or hasWildCharacters(stype, isATypicalKey) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' This runs on the favourite combo editing control, so sender must be a
    ''' DataGridViewComboBoxEditingControl. Any exception is shown to the user. Cells are set one by one, so
    ''' a failure part way through leaves the row partly filled.
    ''' </summary>
    Public Sub FavouriteComboSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            ' Y of CurrentCellAddress is the row index that every later cell write targets; X is
            ' not used.
            Dim p As Point = DataGridViewPDM.CurrentCellAddress
            Dim combo As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)
            If combo.SelectedItem Is Nothing Then
                Exit Sub
            End If
            ' The "blank" entry copies nothing. Sending Enter ends the combo edit from the
            ' keyboard and leaves the row unchanged.
            If combo.SelectedItem.ToString = "blank" Then
                SendKeys.Send("{enter}")
                Exit Sub
            End If
            ' The selected text is the key into options_favourite, whose value is a record line
            ' parsed by fr.ReadRecord. A missing key, or a field missing from r, throws and ends
            ' in the outer Catch as a message box.
            Dim s As String = options_favourite(combo.SelectedItem.ToString)
            Dim r As Dictionary(Of String, String) = fr.ReadRecord(s)
            ' Record fields map onto grid columns by suffix: TextBoxMFbn goes to bn, TextBoxMFba
            ' to ba, TextBoxMFamount to amount, and the fields after the rbi block follow the same
            ' pattern.
            DataGridViewPDM.Rows(p.Y).Cells("bn").Value = r("TextBoxMFbn")
            DataGridViewPDM.Rows(p.Y).Cells("ba").Value = r("TextBoxMFba")
            DataGridViewPDM.Rows(p.Y).Cells("amount").Value = r("TextBoxMFamount")
            'rbi 
            Dim RBI_control As Boolean = False
            ' The scan compares the values of options_rbi, not its keys, with the record's bank
            ' id, and it goes through every entry without stopping at a match.
            For Each i As String In options_rbi.Keys
                If r("ComboBoxMFrbi") = options_rbi(i) Then
                    RBI_control = True
                End If
            Next
            ' A bank id that matches no options_rbi value is never written. The cell is set to
            ' Nothing, or to an empty string if that assignment throws. For example, a record
            ' holding "X" that is absent from options_rbi leaves rbi empty while the other columns
            ' still fill.
            If Not RBI_control Then
                Try
                    DataGridViewPDM.Rows(p.Y).Cells("rbi").Value = Nothing
                Catch ex As Exception
                    DataGridViewPDM.Rows(p.Y).Cells("rbi").Value = ""
                End Try
            Else
                DataGridViewPDM.Rows(p.Y).Cells("rbi").Value = r("ComboBoxMFrbi")
            End If
            DataGridViewPDM.Rows(p.Y).Cells("pd").Value = r("TextBoxMFpd")
            DataGridViewPDM.Rows(p.Y).Cells("rr").Value = r("TextBoxMFrr")
            DataGridViewPDM.Rows(p.Y).Cells("nic").Value = r("TextBoxMFnic")
            DataGridViewPDM.Rows(p.Y).Cells("oic").Value = r("TextBoxMFoic")
            DataGridViewPDM.Rows(p.Y).Cells("brn").Value = r("TextBoxMFbrn")
            DataGridViewPDM.Rows(p.Y).Cells("pn").Value = r("TextBoxMFpn")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The grid is saved right after a user deletes a row, so the deletion persists without a
    ''' separate save. Mono raises it also when Rows.Clear leaves the new row, as a draft of another
    ''' date is loaded; a user deletes rows only in the focused grid.
    ''' </summary>
    Private Sub DataGridViewPDM_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridViewPDM.UserDeletedRow
        If Not DataGridViewPDM.ContainsFocus Then Exit Sub
        PDMsavefile()
    End Sub

    Private Sub LoadASUser()
        Dim r As New List(Of String)
        ' enc_special is cleared before the users file is read and stays empty here, whereas
        ' LoadMFFavourite sets it to current_special.
        enc_special = ""
        r.AddRange(fr.ReadFile(root & "system\users.crt"))
        ' Both filter combos fall back to index 0, the unfiltered position tested below, so the
        ' later SelectedIndex checks never see -1.
        If ComboBoxASUser_special.SelectedItem Is Nothing Then
            ComboBoxASUser_special.SelectedIndex = 0
        End If
        If ComboBoxASUser_active.SelectedItem Is Nothing Then
            ComboBoxASUser_active.SelectedIndex = 0
        End If
        Dim not_found As Boolean
        Dim r_count As Integer = 0
        ' s collects the whole page; the style rule gives every element one font and size.
        Dim s As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim pass As Boolean = True
        ' The first pass orders records by the composite key Status_Special_Role_Username, such as
        ' "Active_Yes_Admin_bob": status first, then the special flag, role and username. Two
        ' records that give the same key make SortedDictionary.Add throw, and nothing here catches
        ' it.
        Dim sorted As New SortedDictionary(Of String, String)
        For Each i As String In r.ToArray()
            If String.IsNullOrEmpty(i) Then
                Continue For
            End If
            Dim j As Dictionary(Of String, String) = fr.ReadRecord(i)
            sorted.Add(j("Status") & "_" & j("Special") & "_" & j("Role") & "_" & j("Username"), i)
        Next
        ' r is rebuilt in key order so that the second loop renders the sorted list; ReadRecord
        ' parses each line again there.
        r.Clear()
        For Each key As String In sorted.Keys
            r.Add(sorted(key))
        Next
        For Each i As String In r.ToArray()
            If i = "" Then
                Continue For
            End If
            Dim j As Dictionary(Of String, String) = fr.ReadRecord(i)
            ' A record without Username or Password blanks the whole browser and returns,
            ' discarding any rows already built.
            If Not (ContainsDic(j.Keys, "Username")) Or Not (ContainsDic(j.Keys, "Password")) Then
                WebBrowserAS.Navigate("about:blank")
                WebBrowserAS.Document.OpenNew(False)
                WebBrowserAS.Document.Write("")
                WebBrowserAS.Refresh()
                Exit Sub
            End If
            ' pass makes the header table appear once, before the first record, and only when at
            ' least one record exists. Admin role or CheckBoxASae permission adds the Add User
            ' button.
            If pass Then
                If current_permission.Contains("CheckBoxASae") Or current_role = "Admin" Then
                    s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>User Management</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='5'><input type='button' id='adduser' value='Add User' style='background-color:#003388;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Username</b></td><td><b>User Role</b></td><td><b>Special</b></td><td><b>User Status</b></td><td><b>Action</b></td></tr>"
                Else
                    s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>User Management</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Username</b></td><td><b>User Role</b></td><td><b>Special</b></td><td><b>User Status</b></td><td><b>Action</b></td></tr>"
                End If
                pass = False
            End If
            ' r_count rises before the filters, so it counts every record, filtered ones included.
            ' If the first of three records is filtered out, the rows shown get the ids
            ' updateuser2 and updateuser3.
            r_count += 1
            If ContainsDic(j.Keys, "Special") = False Then
                j.Add("Special", "")
            End If
            ' The username and role filters are case-insensitive substring matches, and empty text
            ' applies no filter.
            If TextBoxASUser_username.Text.Length > 0 Then
                If Not j("Username").ToUpper.Contains(TextBoxASUser_username.Text.ToUpper) Then
                    Continue For
                End If
            End If
            If TextBoxASUser_role.Text.Length > 0 Then
                If Not j("Role").ToUpper.Contains(TextBoxASUser_role.Text.ToUpper) Then
                    Continue For
                End If
            End If
            ' Index 1 keeps only records whose Special contains YES in any case; any other
            ' non-zero index keeps only the records without it.
            If ComboBoxASUser_special.SelectedIndex <> 0 Then
                If ComboBoxASUser_special.SelectedIndex = 1 Then
                    If Not j("Special").ToUpper.Contains("YES") Then
                        Continue For
                    End If
                Else
                    If j("Special").ToUpper.Contains("YES") Then
                        Continue For
                    End If
                End If
            End If
            ' Index 1 keeps records whose trimmed Status is ACTIVE, ignoring case. Other non-zero
            ' indexes keep the rest, so an "Inactive" or blank status lands there.
            If ComboBoxASUser_active.SelectedIndex <> 0 Then
                If ComboBoxASUser_active.SelectedIndex = 1 Then
                    If j("Status").ToUpper.Trim <> "ACTIVE" Then
                        Continue For
                    End If
                Else
                    If j("Status").ToUpper.Trim = "ACTIVE" Then
                        Continue For
                    End If
                End If
            End If
            ' Rows accept role "Admin" as the header does, and also the username "admin". The
            ' "admin" account row never gets an Update button.
            If Not current_permission.Contains("CheckBoxASae") And current_username <> "admin" And current_role <> "Admin" Then
                s &= "<tr><td>" & HtmlText(j("Username")) & "&nbsp;</td><td>" & HtmlText(j("Role")) & "&nbsp;</td><td>" & HtmlText(j("Special")) & "&nbsp;</td><td>" & HtmlText(j("Status")) & "&nbsp;</td><td> - </td></tr>"
            ElseIf j("Username") = "admin" Then
                s &= "<tr><td>" & HtmlText(j("Username")) & "&nbsp;</td><td>" & HtmlText(j("Role")) & "&nbsp;</td><td>" & HtmlText(j("Special")) & "&nbsp;</td><td>" & HtmlText(j("Status")) & "&nbsp;</td><td> - </td></tr>"
            Else
                ' The button id carries r_count and its name carries the encoded username, so the
                ' name is the only part of the button that identifies the user.
                s &= "<tr><td>" & HtmlText(j("Username")) & "&nbsp;</td><td>" & HtmlText(j("Role")) & "&nbsp;</td><td>" & HtmlText(j("Special")) & "&nbsp;</td><td>" & HtmlText(j("Status")) & "&nbsp;</td><td><input type='button' name='updateuser" & HtmlText(j("Username")) & "' id='updateuser" & r_count & "' value='Update User' style='background-color:#003388;color:#fff' /></td></tr>"
            End If

            ' not_found becomes True once any row has been written, so the block after the loop
            ' runs only when no row was written.
            not_found = True
        Next
        ' When records existed but the filters hid them all, the header tables are already in s,
        ' and the no-record tables are appended after them.
        If Not not_found Then
            If current_permission.Contains("CheckBoxASae") Or current_role = "Admin" Then
                s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>User Management</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='3'><input type='button' id='adduser' value='Add User' style='background-color:#003388;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            Else
                s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>User Management</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            End If
        End If
        s &= "</table></body></html>"
        ' The browser is hidden, DoEvents runs pending messages, and the browser is shown again
        ' before its document is replaced.
        WebBrowserAS.Visible = False
        Application.DoEvents()
        WebBrowserAS.Visible = True
        ' Navigating to about:blank provides a document that OpenNew and Write then fill with the
        ' generated HTML. The Ticks title gives each render a distinct title.
        WebBrowserAS.Navigate("about:blank")
        WebBrowserAS.Document.OpenNew(False)
        WebBrowserAS.Document.Write(s)
        WebBrowserAS.Document.Title = DateTime.Now.Ticks()
        WebBrowserAS.Refresh()
    End Sub

    Private Sub LoadMFFavourite()
        Dim r As New List(Of String)
        ' The favourites file belongs to one user and is named from current_username. enc_special
        ' holds current_special while the file is read and is cleared after the page is built, but
        ' the early Exit Sub for a malformed record returns before that reset.
        enc_special = current_special
        r.AddRange(fr.ReadFile(root & "system\" & current_username & "_favourite.crt"))
        Dim not_found As Boolean
        Dim r_count As Integer = 0
        Dim s As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim pass As Boolean = True
        Dim NameCheck As Boolean = True
        Dim checkbox_count As Integer = 0
        For Each i As String In r.ToArray()
            checkbox_count += 1
            If i = "" Then
                Continue For
            End If
            Dim j As Dictionary(Of String, String) = fr.ReadRecord(i)
            If Not (ContainsDic(j.Keys, "TextBoxMFbn")) Or Not (ContainsDic(j.Keys, "TextBoxMFba")) Then
                WebBrowserMF.Navigate("about:blank")
                WebBrowserMF.Document.OpenNew(False)
                WebBrowserMF.Document.Write("")
                WebBrowserMF.Refresh()
                Exit Sub
            End If
            If pass Then
                If current_permission.Contains("CheckBoxMFae") Then
                    ' c_all copies the select-all state to every element from checkbox1 to
                    ' checkbox9999 that exists, which copes with the gaps left by checkbox_count.
                    ' Only users with CheckBoxMFae get the checkboxes and the add, delete and bulk
                    ' buttons.
                    s &= "<script>function c_all() {   for(var i = 1; i < 10000; i++) {       if(document.getElementById('checkbox'+i)) {           document.getElementById('checkbox'+i).checked=document.getElementById('checkboxselectall').checked;       }   }}</script>" &
                        "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='7'><b>Manage Favourite</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='7'><input type='button' id='addfavourite' value='Add Favourite' style='background-color:#003388;color:#fff' /> <input type='button' id='deletefavourite' value='Delete Favourite' style='background-color:#003388;color:#fff' /> &nbsp; <input type='button' id='addfavouriteinbulk' value='Add Favourite In Bulk' style='background-color:#002266;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><input type='checkbox' id='checkboxselectall' onclick='c_all()' /></td><td><b>No.</b></td><td><b>Beneficiary Name</b></td><td><b>Beneficiary Account</b></td><td><b>Amount RM</b></td><td><b>Receiving Bank ID</b></td><td><b>Recipient Other Payment Details</b></td><td><b>Recipient Reference</b></td><td><b>Action</b></td></tr>"
                Else
                    s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='7'><b>Manage Favourite</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>No.</b></td><td><b>Beneficiary Name</b></td><td><b>Beneficiary Account</b></td><td><b>Amount RM</b></td><td><b>Receiving Bank ID</b></td><td><b>Recipient Other Payment Details</b></td><td><b>Recipient Reference</b></td><td><b>Action</b></td></tr>"
                End If
                pass = False
            End If
            ' The filters combine as AND, since any failing test clears NameCheck. Text filters
            ' are trimmed, case-insensitive substring matches, and a selected bank id in
            ' ComboBoxMFrbi must appear within the record's bank id.
            If ContainsDic(j.Keys, "TextBoxMFbn") Then
                NameCheck = True
                If Not String.IsNullOrEmpty(TextBoxMFbn.Text.Trim) Then
                    If Not j("TextBoxMFbn").ToUpper.Contains(TextBoxMFbn.Text.Trim.ToUpper) Then
                        NameCheck = False
                    End If
                End If
                If ComboBoxMFrbi.SelectedItem IsNot Nothing Then
                    If Not j("ComboBoxMFrbi").ToUpper.Contains(ComboBoxMFrbi.SelectedItem.ToString.ToUpper) Then
                        NameCheck = False
                    End If
                End If
                If Not String.IsNullOrEmpty(TextBoxMFba.Text.Trim) Then
                    If Not j("TextBoxMFba").ToUpper.Contains(TextBoxMFba.Text.Trim.ToUpper) Then
                        NameCheck = False
                    End If
                End If
                If Not String.IsNullOrEmpty(TextBoxMFpd.Text.Trim) Then
                    If Not j("TextBoxMFpd").ToUpper.Contains(TextBoxMFpd.Text.Trim.ToUpper) Then
                        NameCheck = False
                    End If
                End If
                If NameCheck Then
                    r_count += 1
                    If current_permission.Contains("CheckBoxMFae") Then
                        ' The checkbox value and the button names carry the encoded record id,
                        ' while the button ids use the shown row number.
                        s &= "<tr><td><input type='checkbox' id='checkbox" & checkbox_count & "' value='" & HtmlText(j("id")) & "' /></td><td>" & r_count & "</td><td>" & HtmlText(j("TextBoxMFbn")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFba")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFamount")) & "&nbsp;</td><td>" & HtmlText(j("ComboBoxMFrbi")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFpd")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFrr")) & "&nbsp;</td><td><input type='button' name='updatefavourite" & HtmlText(j("id")) & "' id='updatefavourite" & r_count & "' value='Update Favourite' style='background-color:#003388;color:#fff' /> <input type='button' name='deletefavourite" & HtmlText(j("id")) & "' id='deletefavourite" & r_count & "' value='Delete' style='background-color:#883300;color:#fff' /></td></tr>"
                    Else
                        s &= "<tr><td>" & r_count & "</td><td>" & HtmlText(j("TextBoxMFbn")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFba")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFamount")) & "&nbsp;</td><td>" & HtmlText(j("ComboBoxMFrbi")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFpd")) & "&nbsp;</td><td>" & HtmlText(j("TextBoxMFrr")) & "&nbsp;</td><td>-</td></tr>"
                    End If
                    not_found = True
                End If
            End If
        Next
        ' With no row shown, s is replaced outright, so the header and the c_all script built so
        ' far are dropped. The replacement keeps the add buttons but has no delete button.
        If Not not_found Then
            If current_permission.Contains("CheckBoxMFae") Then
                s = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body><table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='3'><input type='button' id='addfavourite' value='Add Favourite' style='background-color:#003388;color:#fff' /> &nbsp; <input type='button' id='addfavouriteinbulk' value='Add Favourite In Bulk' style='background-color:#002266;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            Else
                s = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body><table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            End If
        End If
        s &= "</table></body></html>"
        enc_special = ""
        WebBrowserMF.Navigate("about:blank")
        WebBrowserMF.Document.OpenNew(False)
        WebBrowserMF.Document.Write(s)
        WebBrowserMF.Document.Title = DateTime.Now.Ticks()
        WebBrowserMF.Refresh()

    End Sub

    Private Sub LoadASRole()
        Dim r As New List(Of String)
        enc_special = ""
        r.AddRange(fr.ReadFile(root & "system\roles.crt"))
        Dim not_found As Boolean
        Dim r_count As Integer = 0
        Dim s As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim pass As Boolean = True
        ' Roles are ordered by Status_Role, such as "Active_Clerk", and a repeated pair makes
        ' SortedDictionary.Add throw.
        Dim sorted As New SortedDictionary(Of String, String)
        For Each i As String In r.ToArray()
            If String.IsNullOrEmpty(i) Then
                Continue For
            End If
            Dim j As Dictionary(Of String, String) = fr.ReadRecord(i)
            sorted.Add(j("Status") & "_" & j("Role"), i)
        Next
        r.Clear()
        For Each key As String In sorted.Keys
            r.Add(sorted(key))
        Next
        For Each i As String In r.ToArray()
            If i = "" Then
                Continue For
            End If
            Dim j As Dictionary(Of String, String) = fr.ReadRecord(i)
            ' A record without Role or Status blanks the browser and returns, discarding rows
            ' already built.
            If Not (ContainsDic(j.Keys, "Role")) Or Not (ContainsDic(j.Keys, "Status")) Then
                WebBrowserAS.Navigate("about:blank")
                WebBrowserAS.Document.OpenNew(False)
                WebBrowserAS.Document.Write("")
                WebBrowserAS.Refresh()
                Exit Sub
            End If
            If pass Then
                If current_permission.Contains("CheckBoxASae") Or current_role = "Admin" Then
                    s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Role Management</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='3'><input type='button' id='addrole' value='Add Role' style='background-color:#003388;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Role</b></td><td><b>Status</b></td><td><b>Action</b></td></tr>"
                Else
                    s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Role Management</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Role</b></td><td><b>Status</b></td><td><b>Action</b></td></tr>"
                End If
                pass = False
            End If
            ' As in LoadASUser, r_count rises before the role-name filter, so updaterole ids
            ' follow sorted position, not visible row number.
            r_count += 1
            If TextBoxASRole_rolename.Text.Length > 0 Then
                If Not j("Role").ToUpper.Contains(TextBoxASRole_rolename.Text.ToUpper) Then
                    Continue For
                End If
            End If
            ' Admin role or CheckBoxASae permission gets an Update Role button whose name carries
            ' the encoded role; other users see a dash.
            If current_permission.Contains("CheckBoxASae") Or current_role = "Admin" Then
                s &= "<tr><td>" & HtmlText(j("Role")) & "&nbsp;</td><td>" & HtmlText(j("Status")) & "&nbsp;</td><td><input type='button' name='updaterole" & HtmlText(j("Role")) & "' id='updaterole" & r_count & "' value='Update Role' style='background-color:#003388;color:#fff' /> </td></tr>"
            Else
                s &= "<tr><td>" & HtmlText(j("Role")) & "&nbsp;</td><td>" & HtmlText(j("Status")) & "&nbsp;</td><td>-</td></tr>"
            End If

            not_found = True
        Next
        If Not not_found Then
            If current_permission.Contains("CheckBoxASae") Or current_role = "Admin" Then
                s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Role Management</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='3'><input type='button' id='addrole' value='Add Role' style='background-color:#003388;color:#fff' /></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            Else
                s &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Role Management</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            End If
        End If
        s &= "</table></body></html>"
        WebBrowserAS.Visible = False
        Application.DoEvents()
        WebBrowserAS.Visible = True
        WebBrowserAS.Navigate("about:blank")
        WebBrowserAS.Document.OpenNew(False)
        WebBrowserAS.Document.Write(s)
        WebBrowserAS.Document.Title = DateTime.Now.Ticks()
        WebBrowserAS.Refresh()

    End Sub

    ''' <summary>
    ''' The chosen tab is highlighted in MidnightBlue and the other dimmed, the panels swap, and the
    ''' user list is rebuilt with the current filter values.
    ''' </summary>
    Private Sub ButtonASUser_Click(sender As Object, e As EventArgs) Handles ButtonASUser.Click
        ButtonASUser.BackColor = Color.MidnightBlue
        ButtonASRole.BackColor = Color.LightSteelBlue
        PanelASUser.Visible = True
        PanelASRole.Visible = False
        LoadASUser()
    End Sub

    ''' <summary>
    ''' Mirrors ButtonASUser_Click for the role tab and rebuilds the role list.
    ''' </summary>
    Private Sub ButtonASRole_Click(sender As Object, e As EventArgs) Handles ButtonASRole.Click
        ButtonASUser.BackColor = Color.LightSteelBlue
        ButtonASRole.BackColor = Color.MidnightBlue
        PanelASRole.Visible = True
        PanelASUser.Visible = False
        LoadASRole()
    End Sub

    ''' <summary>
    ''' Fills FormUser.ComboBox1 in file order with roles whose Status equals "Active" exactly.
    ''' Unlike the status filter in LoadASUser, this comparison is case-sensitive and untrimmed, so
    ''' "active" is left out.
    ''' </summary>
    Private Sub LoadUserRoles()
        Dim r As String() = fr.ReadFile(root & "system\roles.crt")
        FormUser.ComboBox1.Items.Clear()
        Dim dic As Dictionary(Of String, String)
        For Each i As String In r
            If String.IsNullOrEmpty(i) Then
                Continue For
            End If
            dic = fr.ReadRecord(i)
            If dic("Status") = "Active" Then
                FormUser.ComboBox1.Items.Add(dic("Role"))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns FormUser to an empty, editable state. It also clears ComboBox1, so LoadUserRoles
    ''' must run after this method, not before, for roles to appear.
    ''' </summary>
    Private Sub CleanUserForm()
        FormUser.TextBoxUsername.ReadOnly = False
        FormUser.TextBoxPassword.ReadOnly = False
        FormUser.TextBoxPasswordAgain.ReadOnly = False
        FormUser.TextBoxUsername.Text = ""
        FormUser.TextBoxPassword.Text = ""
        FormUser.TextBoxPasswordAgain.Text = ""
        FormUser.ComboBox1.Items.Clear()
        FormUser.CheckBox1.Checked = False
        FormUser.CheckBox2.Checked = False
    End Sub

    ''' <summary>
    ''' Escapes HTML-special characters with WebUtility.HtmlEncode before record text enters the
    ''' page, so "A&amp;B &lt;x&gt;" becomes "A&amp;amp;B &amp;lt;x&amp;gt;". Single quotes are
    ''' encoded too, which keeps values inside the single-quoted name and value attributes.
    ''' </summary>
    Private Shared Function HtmlText(ByVal value As String) As String
        Return System.Net.WebUtility.HtmlEncode(value)
    End Function

End Class
