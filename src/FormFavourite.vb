' Provides a form for adding or editing a saved beneficiary record for the current user, with a
' bank list taken from a records file. init fills the bank combo box and must run before a save,
' or the bank check fails. ButtonSave_Click gathers all field errors into one message, asks for
' confirmation, and then inserts or updates a record keyed by name, account and bank. The form's
' title picks add or edit mode, and the public oid field holds the key of the record being edited.
' KeyPress, KeyUp and mouse handlers filter typed characters and show a per-field tooltip.
Imports System.IO
Imports Ionic.Zip
Public Class FormFavourite
    ''' <summary>
    ''' A single ToolTip is shared by every field; each MouseEnter shows its text for one control
    ''' and the matching MouseLeave hides it.
    ''' </summary>
    Private _ToolTip As New ToolTip
    ''' <summary>
    ''' Key of the record being edited: name, account and bank text joined with no separator. It is
    ''' read only in edit mode, to find the record to overwrite and to tell whether the key changed.
    ''' </summary>
    Public oid As String
    ''' <summary>
    ''' Refills the bank combo box from scratch: every entry returned by the filter is read as a
    ''' dictionary, and all its values except the "Field" entry become items.
    ''' </summary>
    Public Sub init()
        Dim files = fw.FilterRecords(root + "system/options.crt", "Field", "Receiving Bank ID")
        Me.ComboBoxMFrbi.Items.Clear()
        For Each item In files

            options_rbi = fr.ReadRecord(item)
            Dim dict As Dictionary(Of String, String) = options_rbi

            Dim keys = dict.Keys
            For Each key In keys
                ' The "Field" entry is the filter column itself, so it is skipped and only the
                ' remaining values are listed.
                If key = "Field" Then Continue For
                ComboBoxMFrbi.Items.Add(dict.Item(key))
            Next
        Next
    End Sub

    Private Sub FormFavourite_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ' Close Button
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        Dim msg As String = ""

        ' Each check sets log before calling logUAL and appends the same text to msg, so every
        ' failure is reported in one box instead of stopping at the first.
        If String.IsNullOrEmpty(Trim(TextBoxMFbn.Text)) Then
            log = "MF-0021 : Invalid Beneficiary Name."
            msg += log & vbNewLine
            logUAL()
        End If

        If String.IsNullOrEmpty(Trim(TextBoxMFba.Text)) Then
            log = "MF-0022 : Invalid Beneficiary Account."
            msg += log & vbNewLine
            logUAL()
        End If


        ' Amount is optional: empty text passes, and only non-empty, non-numeric text is flagged.
        If Not String.IsNullOrEmpty(Trim(TextBoxMFamount.Text)) And Not IsNumeric(TextBoxMFamount.Text) Then
            log = "MF-0023 : Invalid Amount."
            msg += log & vbNewLine
            logUAL()
        End If

        If String.IsNullOrEmpty(Trim(ComboBoxMFrbi.SelectedItem)) Then
            log = "MF-0024 : Invalid Receiving Bank ID."
            msg += log & vbNewLine
            logUAL()
        End If

        If String.IsNullOrEmpty(Trim(TextBoxMFpd.Text)) Then
            log = "MF-0025 : Invalid Recipient Other Payment Details."
            msg += log & vbNewLine
            logUAL()
        End If

        If String.IsNullOrEmpty(Trim(TextBoxMFrr.Text)) Then
            log = "MF-0026 : Invalid Recipient Reference."
            msg += log & vbNewLine
            logUAL()
        End If

        ' Commas are stripped before converting. Empty or non-numeric text makes CDbl throw, and
        ' the empty Catch skips this limit check. Exactly 1,000,000 passes; 1,000,000.01 fails.
        Try
            If CDbl(TextBoxMFamount.Text.Replace(",", "")) > 1000000 Then
                log = "MF-0023 : Invalid Amount."
                msg += log & vbNewLine
                logUAL()
            End If
        Catch ex As Exception

        End Try


        ' Hyphens are removed in the box itself before the length check, so the saved value has
        ' none. The box stays changed even when the save is refused.
        If Not String.IsNullOrEmpty(TextBoxMFnic.Text) Then
            TextBoxMFnic.Text = TextBoxMFnic.Text.Replace("-", "")
            If Not TextBoxMFnic.Text.Length = 12 Then
                log = "MF-0028 : Invalid New IC length (Correct Format should be 801231051212)."
                msg += log & vbNewLine
                logUAL()
            End If
        End If

        If Not String.IsNullOrEmpty(TextBoxMFoic.Text) Then
            ' Only lengths 7 and 8 are accepted, for example "1234567"; an empty box skips the
            ' check.
            If Not TextBoxMFoic.Text.Length = 7 And Not TextBoxMFoic.Text.Length = 8 Then
                log = "MF-0029 : Invalid Old IC length."
                msg += log & vbNewLine
                logUAL()
            End If
        End If


        ' Nothing is written unless every check above passed.
        If Not String.IsNullOrEmpty(msg) Then
            MsgBox(msg)
            Exit Sub
        End If


        If MsgBox("Confirm to save as Favourite?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        ' enc_special holds current_special only around the record writes. Each exit after this
        ' point, whether duplicate or success, resets it to empty.
        enc_special = current_special

        Dim file As String = root & "system\" & current_username & "_favourite.crt"
        Dim dict As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim oidx As String = ""

        ' The key joins trimmed name, account and bank with no separator. For example, "AB",
        ' "1234" and "X1" give "AB1234X1". The duplicate checks below compare this string.
        dict.Add("id", TextBoxMFbn.Text.Trim + TextBoxMFba.Text.Trim + ComboBoxMFrbi.SelectedItem.ToString.Trim)
        dict.Add("TextBoxMFbn", TextBoxMFbn.Text.Trim)
        dict.Add("TextBoxMFba", TextBoxMFba.Text.Trim)
        dict.Add("TextBoxMFamount", TextBoxMFamount.Text.Trim)
        dict.Add("ComboBoxMFrbi", ComboBoxMFrbi.SelectedItem.ToString.Trim)
        dict.Add("TextBoxMFpd", TextBoxMFpd.Text.Trim)
        dict.Add("TextBoxMFrr", TextBoxMFrr.Text.Trim)
        dict.Add("TextBoxMFnic", TextBoxMFnic.Text.Trim)
        dict.Add("TextBoxMFoic", TextBoxMFoic.Text.Trim)
        dict.Add("TextBoxMFbrn", TextBoxMFbrn.Text.Trim)
        dict.Add("TextBoxMFpn", TextBoxMFpn.Text.Trim)


        ' Mode comes from the window title: an exact "Add Favourite" adds, and any title starting
        ' with "Edit Favourite" edits. Any other title writes nothing but still reaches the
        ' success message and closes.
        If Me.Text = "Add Favourite" Then

            ' In add mode, an existing record with the same key is refused as a duplicate. An
            ' empty result from the seek is taken to mean no match.
            oidx = fw.SeekRecord(file, "id", TextBoxMFbn.Text.Trim + TextBoxMFba.Text.Trim + ComboBoxMFrbi.SelectedItem.ToString.Trim)
            If String.IsNullOrEmpty(oidx) Then
                fw.InsertRecord(file, dict)
            Else
                log = "MF-0027 : Duplicate Favourite Account."
                MsgBox(log)
                logUAL()
                enc_special = ""
                Exit Sub
            End If

        ElseIf Me.Text.StartsWith("Edit Favourite") Then

            ' The key is unchanged, so the record found by oid is overwritten. If it can no longer
            ' be found, it is inserted as new.
            If oid = TextBoxMFbn.Text.Trim + TextBoxMFba.Text.Trim + ComboBoxMFrbi.SelectedItem.ToString.Trim Then
                oidx = fw.SeekRecord(file, "id", oid)
                If String.IsNullOrEmpty(oidx) Then
                    fw.InsertRecord(file, dict)
                Else
                    fw.UpdateRecord(file, oidx, dict)
                End If
            Else
                ' The key changed, so the new key must not belong to another record. Only then is
                ' the old record, found by oid, replaced; the dictionary carries the new id.
                oidx = fw.SeekRecord(file, "id", TextBoxMFbn.Text.Trim + TextBoxMFba.Text.Trim + ComboBoxMFrbi.SelectedItem.ToString.Trim)
                If Not String.IsNullOrEmpty(oidx) Then
                    log = "MF-0027 : Duplicate Favourite Account."
                    MsgBox(log)
                    logUAL()
                    enc_special = ""
                    Exit Sub
                Else
                    oidx = fw.SeekRecord(file, "id", oid)
                    If String.IsNullOrEmpty(oidx) Then
                        fw.InsertRecord(file, dict)
                    Else
                        fw.UpdateRecord(file, oidx, dict)
                    End If

                End If
            End If

        End If


        enc_special = ""


        log = "MF-0011 : Successfully saved as Favourite."
        MsgBox(log)
        logUAL()
        Me.Close()
    End Sub

    Private Sub TextBoxMFbn_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxMFbn.KeyPress
        ' Setting e.Handled drops the keystroke. A character is refused if it is in this list or
        ' if hasWildCharacters reports it, with the control-key flag passed along.
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFbn_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbn.TextChanged
    End Sub

    Private Sub TextBoxMFba_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMFba.KeyPress
        ' This list also denies hyphens, dots, brackets and other punctuation, so the account can
        ' hold only letters, digits and characters not listed here.
        Dim charsToDeny As String = "`-=[]\;',./~!@#$%^&*¥()_+|}{" & Chr(34) & ":?><"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFba_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFba.TextChanged
    End Sub

    Private Sub TextBoxMFamount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMFamount.KeyPress
        ' Denies letters, space, the comma and most punctuation, so typed input is left to digits
        ' and the decimal point, plus anything hasWildCharacters allows. Some characters appear
        ' twice in the list, which has no extra effect.
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|`\[]^:/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, numeric text is rewritten with two decimals and no digit grouping, so
    ''' "1234.5" becomes "1234.50". Any other text, including empty, becomes "0.00", which the save
    ''' checks accept.
    ''' </summary>
    Private Sub TextBoxMFamount_LostFocus(sender As Object, e As EventArgs) Handles TextBoxMFamount.LostFocus
        If IsNumeric(TextBoxMFamount.Text) Then
            TextBoxMFamount.Text = FormatNumber(TextBoxMFamount.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Else
            TextBoxMFamount.Text = "0.00"
        End If
    End Sub

    Private Sub TextBoxMFpd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxMFpd.KeyPress
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFpd_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFpd.TextChanged
    End Sub

    Private Sub TextBoxMFrr_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxMFrr.KeyPress
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFrr_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFrr.TextChanged
    End Sub

    Private Sub TextBoxMFnic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMFnic.KeyPress
        If Not Asc(e.KeyChar) = 13 AndAlso Not Asc(e.KeyChar) = 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFnic_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFnic.TextChanged
    End Sub

    Private Sub TextBoxMFoic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMFoic.KeyPress
        ' Uses the same deny list as the account field.
        Dim charsToDeny As String = "`-=[]\;',./~!@#$%^&*¥()_+|}{" & Chr(34) & ":?><"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFoic_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFoic.TextChanged
    End Sub

    Private Sub TextBoxMFbrn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxMFbrn.KeyPress
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFbrn_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbrn.TextChanged
    End Sub

    Private Sub TextBoxMFpn_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxMFpn.KeyPress
        Dim charsToDeny As String = "/?{}!" & Chr(34) & "%&*<>;@#_$~|'¥[]^"
        If (charsToDeny.Contains(e.KeyChar.ToString) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar))) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxMFbn_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbn.MouseEnter
        _ToolTip.Show("Name of Beneficiary" & vbNewLine & "Maxlength: 16" & vbNewLine & "Mandatory Field", TextBoxMFbn)
    End Sub
    Private Sub TextBoxMFbn_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbn.MouseLeave
        _ToolTip.Hide(TextBoxMFbn)
    End Sub

    Private Sub TextBoxMFba_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFba.MouseEnter
        _ToolTip.Show("Account of Beneficiary" & vbNewLine & "Maxlength: 17" & vbNewLine & "Mandatory Field", TextBoxMFba)
    End Sub
    Private Sub TextBoxMFba_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFba.MouseLeave
        _ToolTip.Hide(TextBoxMFba)
    End Sub

    Private Sub TextBoxMFamount_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFamount.MouseEnter
        _ToolTip.Show("Payment Amount" & vbNewLine & "Max Amount/transaction: 1,000,000" & vbNewLine & "Optional Field", TextBoxMFamount)
    End Sub
    Private Sub TextBoxMFamount_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFamount.MouseLeave
        _ToolTip.Hide(TextBoxMFamount)
    End Sub

    Private Sub ComboBoxMFrbi_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxMFrbi.MouseEnter
        _ToolTip.Show("Bank of Recipient" & vbNewLine & "Mandatory Field" & vbNewLine & "(Please select from the list)", ComboBoxMFrbi)
    End Sub
    Private Sub ComboBoxMFrbi_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxMFrbi.MouseLeave
        _ToolTip.Hide(ComboBoxMFrbi)
    End Sub

    Private Sub TextBoxMFpd_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFpd.MouseEnter
        _ToolTip.Show("Recipient Other Payment Details" & vbNewLine & "(To appear in Recipient Statement)" & vbNewLine & "Maxlength: 20" & vbNewLine & "Mandatory Field", TextBoxMFpd)
    End Sub
    Private Sub TextBoxMFpd_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFpd.MouseLeave
        _ToolTip.Hide(TextBoxMFpd)
    End Sub

    Private Sub TextBoxMFrr_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFrr.MouseEnter
        _ToolTip.Show("Recipient Reference" & vbNewLine & "(To appear in Recipient Statement)" & vbNewLine & "Maxlength: 20" & vbNewLine & "Mandatory Field", TextBoxMFrr)
    End Sub
    Private Sub TextBoxMFrr_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFrr.MouseLeave
        _ToolTip.Hide(TextBoxMFrr)
    End Sub

    Private Sub TextBoxMFoic_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFoic.MouseEnter
        _ToolTip.Show("Old IC of Payee" & vbNewLine & "Maxlength: 8" & vbNewLine & "Optional Field", TextBoxMFoic)
    End Sub
    Private Sub TextBoxMFoic_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFoic.MouseLeave
        _ToolTip.Hide(TextBoxMFoic)
    End Sub

    Private Sub TextBoxMFpn_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFpn.MouseEnter
        _ToolTip.Show("ID / Passport No." & vbNewLine & "Maxlength: 20" & vbNewLine & "Optional Field", TextBoxMFpn)
    End Sub
    Private Sub TextBoxMFpn_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFpn.MouseLeave
        _ToolTip.Hide(TextBoxMFpn)
    End Sub

    Private Sub TextBoxMFbrn_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbrn.MouseEnter
        _ToolTip.Show("Business Registration No." & vbNewLine & "Maxlength: 20" & vbNewLine & "Optional Field", TextBoxMFbrn)
    End Sub
    Private Sub TextBoxMFbrn_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFbrn.MouseLeave
        _ToolTip.Hide(TextBoxMFbrn)
    End Sub

    Private Sub TextBoxMFnic_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFnic.MouseEnter
        _ToolTip.Show("New IC of Payee" & vbNewLine & "Maxlength: 12 (Numeric)" & vbNewLine & "Optional Field", TextBoxMFnic)
    End Sub
    Private Sub TextBoxMFnic_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFnic.MouseLeave
        _ToolTip.Hide(TextBoxMFnic)
    End Sub

    Private Sub TextBoxMFamount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxMFamount.TextChanged
    End Sub

    ''' <summary>
    ''' One handler serves all nine text boxes. It rechecks the whole text after each key, covering
    ''' text that did not pass through the per-character KeyPress filter, such as a paste, and
    ''' passes False as the control-key flag.
    ''' </summary>
    Private Sub TextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxMFpn.KeyUp, TextBoxMFbrn.KeyUp, TextBoxMFoic.KeyUp, TextBoxMFrr.KeyUp, TextBoxMFpd.KeyUp, TextBoxMFamount.KeyUp, TextBoxMFba.KeyUp, TextBoxMFbn.KeyUp, TextBoxMFnic.KeyUp
        Dim myTextBox As TextBox = CType(sender, TextBox)
        If hasWildCharacters(myTextBox.Text, False) Then
            replaceWildCharacters(myTextBox)
        End If
    End Sub
End Class
