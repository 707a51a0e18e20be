''' <summary>
''' A data-entry dialog that checks a biller code, biller name, amount and two references, then
''' stores them as one keyed record in a per-user file. The key is the trimmed biller code, Ref-2
''' and Ref-1 joined together. The form caption picks the path: "Add Favourite" inserts, and a
''' caption starting with "Edit Favourite" rewrites the record whose old key the caller put in oid.
''' KeyPress handlers drop unwanted characters as they are typed, KeyUp passes whole fields to
''' replaceWildCharacters, and the amount is reformatted on LostFocus. Each message is written to
''' the shared log before logUAL is called.
''' </summary>
Public Class FormJFavourite
    ''' <summary>
    ''' Key of the record being edited, read only on the Edit path; comparing it with the rebuilt
    ''' key shows whether any key field changed.
    ''' </summary>
    Public oid As String
    Sub init()
    End Sub
    Private Sub FormJFavourite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every failed check adds a line to msg, so the user sees all problems in one box, and nothing
    ''' is written while msg is non-empty.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim msg As String = ""

        ' Negated class: any character other than letters, digits, space, ' / + @ . _ - matches,
        ' so "AB#1" is rejected because of '#'; the trailing hyphen is a literal.
        Dim pattern As String = "[^a-zA-Z0-9 '/+@._-]"

        If (String.IsNullOrEmpty(Trim(TextBoxJFbc.Text))) Then
            log = "JF-0021 : Invalid Biller Code."
            msg &= log & vbNewLine
            logUAL()
        End If

        ' The amount is optional, so a blank field passes and only non-empty, non-numeric text
        ' fails; `And` evaluates both sides.
        If (Not String.IsNullOrEmpty(Trim(TextBoxJFamount.Text)) And Not IsNumeric(TextBoxJFamount.Text)) Then
            log = "JF-0023 : Invalid Amount."
            msg &= log & vbNewLine
            logUAL()
        End If

        If (String.IsNullOrEmpty(Trim(TextBoxJFrrn.Text))) Then
            log = "JF-0025 : Invalid Ref-1"
            msg &= log & vbNewLine
            logUAL()
        Else
            If System.Text.RegularExpressions.Regex.IsMatch(Trim(TextBoxJFrrn.Text), pattern) Then
                log = "JF-0025 : Ref-1 has prohibited characters."
                msg &= log & vbNewLine
                logUAL()
            End If
        End If


        ' Ref-2 has no empty check, and an empty string never matches pattern, so a blank Ref-2 is
        ' accepted.
        If System.Text.RegularExpressions.Regex.IsMatch(Trim(TextBoxJFarn.Text), pattern) Then
            log = "JF-0025 : Ref-2 has prohibited characters."
            msg &= log & vbNewLine
            logUAL()
        End If

        If (Not String.IsNullOrEmpty(msg)) Then
            MsgBox(msg, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If MsgBox("Confirm to save as Favourite?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' enc_special is given current_special before any file call and is cleared again at the
        ' end of the successful path.
        enc_special = current_special
        Dim usrfile As String = root & "system\" & current_username & "_jfavourite.crt"
        Dim dc As New Dictionary(Of String, String)
        Dim recordindex = ""
        ' No separator is used: code "12345", Ref-2 "" and Ref-1 "R1" give id "12345R1".
        dc.Add("id", TextBoxJFbc.Text.Trim & TextBoxJFarn.Text.Trim & TextBoxJFrrn.Text.Trim)
        dc.Add("TextBoxJFbc", TextBoxJFbc.Text.Trim)
        dc.Add("TextBoxJFbn", TextBoxJFbn.Text.Trim)
        dc.Add("TextBoxJFamount", TextBoxJFamount.Text.Trim)
        dc.Add("TextBoxJFrrn", TextBoxJFrrn.Text.Trim)
        dc.Add("TextBoxJFarn", TextBoxJFarn.Text.Trim)
        ' Under any other caption neither branch runs, so no record is written.
        If (Me.Text = "Add Favourite") Then
            ' An empty result from SeekRecord is taken to mean the key is free; otherwise the add
            ' is refused as a duplicate.
            recordindex = fw.SeekRecord(usrfile, "id", TextBoxJFbc.Text.Trim & TextBoxJFarn.Text.Trim & TextBoxJFrrn.Text.Trim)
            If (String.IsNullOrEmpty(recordindex)) Then
                fw.InsertRecord(usrfile, dc)

            Else
                log = "JF-0027 : Duplicate Favourite Account."
                MsgBox(log)
                logUAL()
                Exit Sub
            End If
        ElseIf (Me.Text.StartsWith("Edit Favourite")) Then
            ' The key is unchanged, so the record is updated in place, or inserted if the original
            ' is no longer in the file.
            If (Me.oid = (TextBoxJFbc.Text.Trim & TextBoxJFarn.Text.Trim & TextBoxJFrrn.Text.Trim)) Then
                recordindex = fw.SeekRecord(usrfile, "id", Me.oid)
                If (String.IsNullOrEmpty(recordindex)) Then
                    fw.InsertRecord(usrfile, dc)

                Else
                    fw.UpdateRecord(usrfile, recordindex, dc)

                End If
            Else
                ' The key changed, so the new key must not belong to another record; the old
                ' record, found by oid, is then overwritten with dc, which carries the new id.
                recordindex = fw.SeekRecord(usrfile, "id", TextBoxJFbc.Text.Trim & TextBoxJFarn.Text.Trim & TextBoxJFrrn.Text.Trim)
                If (Not String.IsNullOrEmpty(recordindex)) Then
                    log = "JF-0027 : Duplicate Favourite Account."
                    MsgBox(log)
                    logUAL()
                    Exit Sub
                Else

                    recordindex = fw.SeekRecord(usrfile, "id", Me.oid)
                    If (String.IsNullOrEmpty(recordindex)) Then
                        fw.InsertRecord(usrfile, dc)

                    Else
                        fw.UpdateRecord(usrfile, recordindex, dc)

                    End If

                End If
            End If
        End If
        enc_special = ""
        log = "JF-0011 : Successfully saved as Favourite."
        MsgBox(log)
        logUAL()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Letters, space and the listed symbols are blocked, leaving digits and control keys such as
    ''' Backspace unless hasWildCharacters also rejects them.
    ''' </summary>
    Private Sub TextBoxJFbc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJFbc.KeyPress
        Dim s As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-."
        Dim b As Boolean = s.Contains(e.KeyChar.ToString)

        Dim u8 As String = CType(e.KeyChar.ToString, String)
        Dim isControl As Boolean = Char.IsControl(CType(e.KeyChar, Char))
        ' `Or` does not short-circuit, so hasWildCharacters runs on every key press.
        If (b Or hasWildCharacters(u8, isControl)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJFbc_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJFbc.TextChanged

    End Sub
    Private Sub TextBoxJFbn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJFbn.KeyPress
        ' Only punctuation is listed, so letters, digits and space get through this list.
        Dim s As String = "`-=[]\;',./~!@#$%^&*()_+|}{"":?><"
        Dim b As Boolean = s.Contains(e.KeyChar.ToString)

        Dim u8 As String = CType(e.KeyChar.ToString, String)
        Dim isControl As Boolean = Char.IsControl(CType(e.KeyChar, Char))
        If (b Or hasWildCharacters(u8, isControl)) Then
            e.Handled = True
        End If

    End Sub
    Private Sub TextBoxJFamount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJFamount.KeyPress
        ' '.' is absent from the list, so a decimal point can be typed, but ',' is blocked.
        Dim s As String = "`-=[]\;',/~!@#$%^&*()_+|}{"":?><ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-"
        Dim b As Boolean = s.Contains(e.KeyChar.ToString)

        Dim u8 As String = CType(e.KeyChar.ToString, String)
        Dim isControl As Boolean = Char.IsControl(CType(e.KeyChar, Char))
        If (b Or hasWildCharacters(u8, isControl)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Under a comma-grouping culture, "1234.5" becomes "1,234.50". Non-numeric or blank text
    ''' becomes "0.00", and TriState.False shows negatives with a minus sign.
    ''' </summary>
    Private Sub TextBoxJFamount_LostFocus(sender As Object, e As EventArgs) Handles TextBoxJFamount.LostFocus
        TextBoxJFamount.Text = TextBoxJFamount.Text.Trim

        If IsNumeric(TextBoxJFamount.Text) Then
            TextBoxJFamount.Text = FormatNumber(TextBoxJFamount.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Else
            TextBoxJFamount.Text = "0.00"
        End If
        Try
            ' Commas are stripped before CDbl, so "2,000,000.00" reads as 2000000 and is capped to
            ' "1000000.00", without grouping; a failed conversion leaves the formatted text as it
            ' is.
            If CDbl(TextBoxJFamount.Text.Replace(",", "")) > 1000000.0 Then
                TextBoxJFamount.Text = "1000000.00"
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only typed characters are filtered; Save still checks against pattern, which also covers
    ''' text that arrived without key presses, such as a paste.
    ''' </summary>
    Private Sub TextBoxJFrrn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJFrrn.KeyPress
        Dim s As String = "?{}!""%&*<>#$~|¥[]()=:\~`,;^"
        Dim b As Boolean = s.Contains(e.KeyChar.ToString)
        If (b) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJFarn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJFarn.KeyPress
        Dim s As String = "?{}!""%&*<>#$~|¥[]()=:\~`,;^"
        Dim b As Boolean = s.Contains(e.KeyChar.ToString)
        If (b) Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Each field shows its limits on mouse entry and hides them on leave, using the shared
    ''' _ToolTip.
    ''' </summary>
    Private Sub TextBoxJFbc_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJFbc.MouseEnter
        _ToolTip.Show("Biller Code" & vbCrLf & "Maxlength: 8" & vbCrLf & "Mandatory Field", TextBoxJFbc)
    End Sub
    Private Sub TextBoxJFbc_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJFbc.MouseLeave
        _ToolTip.Hide(TextBoxJFbc)

    End Sub
    Private Sub TextBoxJFbn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJFbn.MouseEnter
        _ToolTip.Show("Biller Code Name" & vbCrLf & "Maxlength: 50" & vbCrLf & "Optional Field", TextBoxJFbn)
    End Sub
    Private Sub TextBoxJFbn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJFbn.MouseLeave
        _ToolTip.Hide(TextBoxJFbn)

    End Sub
    Private Sub TextBoxJFamount_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJFamount.MouseEnter
        _ToolTip.Show("Payment Amount" & vbCrLf & "Max Amount/transaction: 1,000,000" & vbCrLf & "Optional Field", TextBoxJFamount)
    End Sub
    Private Sub TextBoxJFamount_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJFamount.MouseLeave
        _ToolTip.Hide(TextBoxJFamount)

    End Sub
    Private Sub TextBoxJFrrn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJFrrn.MouseEnter
        _ToolTip.Show("Ref-1" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field", TextBoxJFrrn)

    End Sub
    Private Sub TextBoxJFrrn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJFrrn.MouseLeave
        _ToolTip.Hide(TextBoxJFrrn)

    End Sub
    Private Sub TextBoxJFarn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJFarn.MouseEnter
        _ToolTip.Show("Ref-2" & vbCrLf & "Maxlength: 30" & vbCrLf & "Optional Field", TextBoxJFarn)

    End Sub
    Private Sub TextBoxJFarn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJFarn.MouseLeave
        _ToolTip.Hide(TextBoxJFarn)

    End Sub

    ''' <summary>
    ''' One ToolTip serves all five fields; Show and Hide name the target control each time.
    ''' </summary>
    Private _ToolTip As New System.Windows.Forms.ToolTip()

    Private Sub TextBoxJFamount_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJFamount.TextChanged

    End Sub

    Private Sub TextBoxJFrrn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJFrrn.TextChanged

    End Sub
    Private Sub TextBoxJFarn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJFarn.TextChanged

    End Sub

    ''' <summary>
    ''' This runs only for the biller code, name and amount fields, and re-checks the whole text
    ''' after each key. It passes False where the KeyPress handlers pass the key's control flag.
    ''' </summary>
    Private Sub TextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxJFbc.KeyUp, TextBoxJFbn.KeyUp, TextBoxJFamount.KeyUp
        Dim txt = CType(sender, TextBox)
        Dim fieldValue = txt.Text
        Dim wildChar As Boolean = False
        If (hasWildCharacters(fieldValue, wildChar)) Then
            replaceWildCharacters(txt)
        End If
    End Sub


End Class
