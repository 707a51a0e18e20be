' Keeps the selected row of DataGridViewJDM in step with the JomPAY text boxes and saves through
' JDMsavefile after each edit. The value date picker limits the date to a window from now to 30
' days ahead, moves weekends to a weekday and reloads through JDMloadfile. The favourite button
' checks every ticked row, collects all errors into one message, and only when there are none
' writes the rows to a per-user file through fw. The text box handlers depend on a selected grid
' cell to find their target row, and the favourite writes need enc_special set around the file
' calls.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    'Define a module level variable

    Private Sub TextBoxJDMbn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJDMbn.TextChanged

        ' row stays 0 when nothing is selected, so the edit then goes to the first row.
        Dim col As Integer = 0
        Dim row As Integer = 0

        Try
            ' SelectedCells.Item(0) throws when the grid has no selection; the Catch selects cell
            ' (0,0) so the next call finds one.
            col = DataGridViewJDM.SelectedCells.Item(0).ColumnIndex
            row = DataGridViewJDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        ' When the selection is on the placeholder new row, Rows.Add inserts a real row at that
        ' same index ahead of it, so the write below lands in a committed row; while JDMformnomove
        ' is True no row is added.
        If DataGridViewJDM.NewRowIndex = row And Not JDMformnomove Then
            DataGridViewJDM.Rows.Add()
        End If

        DataGridViewJDM.Rows(row).Cells("jbn").Value = TextBoxJDMbn.Text
        ' Reselecting the edited cell keeps the selection on this row, which every other text box
        ' handler reads to find its target.
        DataGridViewJDM.Rows(row).Cells("jbn").Selected = True


        ' Saving runs on every text change, so each keystroke is written out through JDMsavefile.
        JDMsavefile()

    End Sub

    Private Sub TextBoxJDMamount_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMamount.MouseEnter
        ' The 1,000,000 limit stated here is enforced by the TextChanged handler below.
        _ToolTip.Show("Payment Amount" & vbNewLine &
              "Max Amount/transaction: 1,000,000" & vbNewLine &
              "Mandatory Field", TextBoxJDMamount)
    End Sub

    Private Sub TextBoxJDMamount_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMamount.MouseLeave
        _ToolTip.Hide(TextBoxJDMamount)
    End Sub

    Private Sub TextBoxJDMamount_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxJDMamount.KeyPress
        Dim str As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-"
        Dim IsWildCharacters As Boolean = str.Contains(e.KeyChar.ToString)
        Dim inputstring As String = e.KeyChar.ToString
        Dim IsControlKey = Char.IsControl(e.KeyChar)

        ' A key is dropped when it is in the list or hasWildCharacters reports it. The list holds
        ' letters, space, comma, minus and symbols but no digits or period, so whether those pass
        ' rests on hasWildCharacters alone.
        If IsWildCharacters Or hasWildCharacters(inputstring, IsControlKey) Then

            e.Handled = True
        End If

    End Sub

    Private Sub TextBoxJDMamount_LostFocus(sender As Object, e As EventArgs) Handles TextBoxJDMamount.LostFocus

        ' Examples: "" or "abc" become "0.00"; "1234.5" becomes "1234.50", with no thousands
        ' separator because GroupDigits is False.
        If Not IsNumeric(TextBoxJDMamount.Text) Then

            TextBoxJDMamount.Text = "0.00"
        Else
            TextBoxJDMamount.Text = FormatNumber(TextBoxJDMamount.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)

        End If

        ' "-5" formats to "-5.00" and ends as "5.00". Each assignment to Text also raises
        ' TextChanged, which writes and saves the cell before this handler writes it again.
        TextBoxJDMamount.Text = TextBoxJDMamount.Text.Replace("-", "")

        Dim col As Integer = 0
        Dim row As Integer = 0
        Try
            col = DataGridViewJDM.SelectedCells.Item(0).ColumnIndex
            row = DataGridViewJDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        DataGridViewJDM.Rows(row).Cells("jamount").Value = TextBoxJDMamount.Text
        DataGridViewJDM.Rows(row).Cells("jamount").Selected = True


        JDMsavefile()

    End Sub

    Private Sub TextBoxJDMamount_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJDMamount.TextChanged

        Dim col As Integer = 0
        Dim row As Integer = 0

        Try
            col = DataGridViewJDM.SelectedCells.Item(0).ColumnIndex
            row = DataGridViewJDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        If DataGridViewJDM.NewRowIndex = row And Not JDMformnomove Then
            DataGridViewJDM.Rows.Add()
        End If

        ' Text CDbl cannot convert, such as "" or ".", skips the cap and is still copied to the
        ' cell as typed.
        Try
            ' Commas are removed first, so "1,200,000" reads as 1200000 and is capped. Setting
            ' Text re-raises TextChanged; that nested call finds 1000000, which is not above the
            ' cap, writes and saves it, then this call writes the same value.
            If CDbl(TextBoxJDMamount.Text.Replace(",", "")) > 1000000 Then
                TextBoxJDMamount.Text = "1000000"
            End If
        Catch ex As Exception

        End Try

        DataGridViewJDM.Rows(row).Cells("jamount").Value = TextBoxJDMamount.Text
        DataGridViewJDM.Rows(row).Cells("jamount").Selected = True


        JDMsavefile()

    End Sub

    Private Sub TextBoxJDMrrn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxJDMrrn.KeyPress
        ' Only the listed symbols and space are blocked; letters and digits pass. The
        ' prohibited-character rule for Ref-1 is checked again when rows are added to the
        ' favourites.
        Dim str As String = "/?{}!""%&*<>;@#_$~ |'¥[]^"
        Dim IsWildCharacters As Boolean = str.Contains(e.KeyChar.ToString)
        If IsWildCharacters Then

            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJDMrrn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMrrn.MouseEnter
        _ToolTip.Show("Ref-1" & vbNewLine &
                      "Maxlength: 20" & vbNewLine &
                      "Mandatory Field", TextBoxJDMrrn)
    End Sub

    Private Sub TextBoxJDMrrn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMrrn.MouseLeave
        _ToolTip.Hide(TextBoxJDMrrn)
    End Sub

    Private Sub TextBoxJDMrrn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJDMrrn.TextChanged

        Dim col As Integer = 0
        Dim row As Integer = 0

        Try
            col = DataGridViewJDM.SelectedCells.Item(0).ColumnIndex
            row = DataGridViewJDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        If DataGridViewJDM.NewRowIndex = row And Not JDMformnomove Then
            DataGridViewJDM.Rows.Add()
        End If

        DataGridViewJDM.Rows(row).Cells("jrrn").Value = TextBoxJDMrrn.Text
        DataGridViewJDM.Rows(row).Cells("jrrn").Selected = True


        JDMsavefile()

    End Sub

    Private Sub TextBoxJDMarn_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxJDMarn.KeyPress
        ' Same block list as Ref-1.
        Dim str As String = "/?{}!""%&*<>;@#_$~ |'¥[]^"
        Dim IsWildCharacters As Boolean = str.Contains(e.KeyChar.ToString)
        If IsWildCharacters Then

            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJDMarn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMarn.MouseEnter
        _ToolTip.Show("Ref-2" & vbNewLine &
                      "Maxlength: 30" & vbNewLine &
                      "Optional Field", TextBoxJDMarn)
    End Sub

    Private Sub TextBoxJDMarn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMarn.MouseLeave
        _ToolTip.Hide(TextBoxJDMarn)
    End Sub

    Private Sub TextBoxJDMarn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJDMarn.TextChanged


        Dim col As Integer = 0
        Dim row As Integer = 0

        Try
            col = DataGridViewJDM.SelectedCells.Item(0).ColumnIndex
            row = DataGridViewJDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        If DataGridViewJDM.NewRowIndex = row And Not JDMformnomove Then
            DataGridViewJDM.Rows.Add()
        End If

        DataGridViewJDM.Rows(row).Cells("jarn").Value = TextBoxJDMarn.Text
        DataGridViewJDM.Rows(row).Cells("jarn").Selected = True

        JDMsavefile()

    End Sub

    Private Sub DateTimePickerJDMvaluedate_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerJDMvaluedate.ValueChanged

        ' Assigning Value inside this handler raises ValueChanged again; directreturn makes those
        ' nested calls return at once, so clamping and weekday shifts run once per user change.
        If directreturn Then Exit Sub
        directreturn = True

        ' Past dates become now and dates beyond now plus 30 days become that limit. Example: a
        ' pick 40 days ahead becomes now plus 30 days, and the weekday check then runs on that
        ' date.
        If DateTimePickerJDMvaluedate.Value.Ticks < DateTime.Now.Ticks Then

            DateTimePickerJDMvaluedate.Value = DateTime.Now
        ElseIf DateTimePickerJDMvaluedate.Value.Ticks > DateTime.Now.AddDays(30).Ticks Then
            DateTimePickerJDMvaluedate.Value = DateTime.Now.AddDays(30)
        End If

        If DateTimePickerJDMvaluedate.Value.DayOfWeek = DayOfWeek.Saturday Then
            ' Saturday plus 2 days and Sunday plus 1 day both land on Monday, or on the Friday
            ' before when that Monday is past the 30-day cap.
            DateTimePickerJDMvaluedate.Value = DateTimePickerJDMvaluedate.Value.AddDays(2)
            If DateTimePickerJDMvaluedate.Value.Ticks > DateTime.Now.AddDays(30).Ticks Then
                DateTimePickerJDMvaluedate.Value = DateTimePickerJDMvaluedate.Value.AddDays(-3)
            End If
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)
        ElseIf DateTimePickerJDMvaluedate.Value.DayOfWeek = DayOfWeek.Sunday Then
            DateTimePickerJDMvaluedate.Value = DateTimePickerJDMvaluedate.Value.AddDays(1)
            If DateTimePickerJDMvaluedate.Value.Ticks > DateTime.Now.AddDays(30).Ticks Then
                DateTimePickerJDMvaluedate.Value = DateTimePickerJDMvaluedate.Value.AddDays(-3)
            End If
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)

        End If

        ' Cleared before reloading so the next change by the user is handled again.
        directreturn = False

        ' The grid is reloaded on every accepted date, and cell (0,0) is then selected so the grid
        ' has a selection again.
        JDMloadfile()
        DataGridViewJDM.Rows(0).Cells(0).Selected = True

    End Sub

    Private Sub ButtonJDMaddfavourite_Click(sender As Object, e As EventArgs) Handles ButtonJDMaddfavourite.Click


        Dim selected As Boolean = False


        ' A row counts as ticked only when jcheckbox equals 1; the placeholder new row is skipped.
        For Each row As DataGridViewRow In DataGridViewJDM.Rows


            If row.IsNewRow Then Continue For

            If row.Cells("jcheckbox").Value = 1 Then
                selected = True
                Exit For
            End If

        Next

        If selected = False Then
            log = "OP-0020 : No record is selected."
            logUAL()
            MsgBox(log)
            Exit Sub
        End If


        ' Answering No leaves before any cell is recoloured or checked.
        If MsgBox("Confirm to save selected record(s) to your Favourite?", MsgBoxStyle.YesNo, "Add to Favourite") = MsgBoxResult.No Then Exit Sub

        ' Each invalid flag lets its message enter err once however many rows fail, while every
        ' failing cell is still painted yellow.
        Dim err As String = ""
        Dim invalidbc As Boolean = False
        Dim invalidamount As Boolean = False
        Dim invalidflag As Boolean = False
        Dim invalidrrn As Boolean = False
        Dim invalidarn As Boolean = False
        Dim nofavourite As Boolean = False
        Dim norow As Boolean = False
        Dim noecpay As Boolean = False
        ' Any character outside letters, digits, space and ' / + @ . _ - matches; for example
        ' "AB#12" matches on "#" and is rejected.
        Dim pattern As String = "[^a-zA-Z0-9 '/+@._-]"

        ' A count of 1 is taken as a form with no entered rows; the message is collected and
        ' checking goes on.
        If DataGridViewJDM.Rows.Count = 1 Then


            log = "OP-0020 : Blank form."
            logUAL()
            err += vbNewLine + log
        End If

        ' Holds the joined key of each ticked row seen so far; biller code "1234", Ref-2 "" and
        ' Ref-1 "99" give "123499".
        Dim jbcrows As New List(Of String)

        Dim duprrn As Boolean = False

        For Each row As DataGridViewRow In DataGridViewJDM.Rows

            If row.IsNewRow Then Continue For

            If row.Cells("jcheckbox").Value = 0 Then Continue For

            For Each cell As DataGridViewCell In row.Cells

                ' Colours are reset first so an earlier click's highlights clear on rows that now
                ' pass; unticked rows keep theirs.
                cell.Style.BackColor = Color.White
                ' DBNull and Nothing are replaced by "" so the Trim and ToString calls below do not fail on them.
                If cell.Value Is DBNull.Value OrElse cell.Value Is Nothing Then cell.Value = ""

            Next



            If String.IsNullOrEmpty(Trim(row.Cells("jbc").Value)) Then

                If Not invalidbc Then

                    log = "OP-0021 : Invalid Biller Code."
                    logUAL()
                    invalidbc = True
                    err += vbNewLine + log

                End If

                row.Cells("jbc").Style.BackColor = Color.Yellow

            Else

                ' A non-empty biller code still fails when Mod10 returns False.
                If Not Mod10(Trim(row.Cells("jbc").Value)) Then

                    If Not invalidbc Then

                        log = "OP-0021 : Invalid Biller Code."
                        logUAL()
                        invalidbc = True
                        err += vbNewLine + log

                    End If

                    row.Cells("jbc").Style.BackColor = Color.Yellow

                End If

            End If

            ' An empty or non-numeric amount fails here, and a numeric one of 0 or less, such as
            ' "0.00", fails in the next check; the shared flag keeps the message to one.
            If String.IsNullOrEmpty(Trim(row.Cells("jamount").Value)) Or Not IsNumeric(row.Cells("jamount").Value) Then

                If Not invalidamount Then

                    log = "OP-0023 : Invalid Amount."
                    logUAL()
                    invalidamount = True
                    err += vbNewLine + log

                End If

                row.Cells("jamount").Style.BackColor = Color.Yellow
            End If

            If IsNumeric(row.Cells("jamount").Value) Then

                If CDbl(row.Cells("jamount").Value) <= 0 Then

                    If Not invalidamount Then

                        log = "OP-0023 : Invalid Amount."
                        logUAL()
                        invalidamount = True
                        err += vbNewLine + log

                    End If

                    row.Cells("jamount").Style.BackColor = Color.Yellow

                End If

            End If


            If String.IsNullOrEmpty(Trim(row.Cells("jrrn").Value)) Then

                If Not invalidrrn Then
                    log = "OP-0025 : Invalid Ref-1"
                    logUAL()
                    invalidrrn = True
                    err += vbNewLine + log
                End If
                row.Cells("jrrn").Style.BackColor = Color.Yellow
            Else

                ' These prohibited-character messages have no flag, so one is added for each
                ' offending row.
                If Regex.IsMatch(Trim(row.Cells("jrrn").Value), pattern) Then

                    log = "OP-0025 : Ref-1 has prohibited characters."
                    logUAL()
                    err += vbNewLine + log
                    row.Cells("jrrn").Style.BackColor = Color.Yellow

                End If

            End If

            ' Ref-2 may be empty, because an empty string does not match the pattern.
            If Regex.IsMatch(Trim(row.Cells("jarn").Value), pattern) Then

                log = "OP-0025 : Ref-2 has prohibited characters."
                logUAL()
                err += vbNewLine + log
                row.Cells("jarn").Style.BackColor = Color.Yellow

            End If

            ' Empty cells were replaced by "" above, so ToString does not throw here.
            Try

                ' Rows with an empty Ref-1 are left out of the duplicate check. A repeat paints
                ' the whole later row yellow; the first row with that key is not marked.
                If Not String.IsNullOrEmpty(Trim(row.Cells("jrrn").Value)) Then
                    ' Rows ticked in the grid are compared on biller code, Ref-2 and Ref-1, the
                    ' same parts as the file id built below.
                    If jbcrows.Contains(row.Cells("jbc").Value.ToString.Trim + row.Cells("jarn").Value.ToString.Trim + row.Cells("jrrn").Value.ToString.Trim) Then
                        duprrn = True
                        For Each cell As DataGridViewCell In row.Cells

                            cell.Style.BackColor = Color.Yellow

                        Next
                    Else

                        jbcrows.Add(row.Cells("jbc").Value.ToString.Trim + row.Cells("jarn").Value.ToString.Trim + row.Cells("jrrn").Value.ToString.Trim)
                    End If
                End If
            Catch ex As Exception
            End Try

        Next


        ' Repeats within the grid give one message however many there are.
        If duprrn Then
            log = "OP-0030 : Duplicate Favourite Account."
            logUAL()
            err += vbNewLine + log
        End If


        ' Any collected error stops here, so nothing is written unless every ticked row passes.
        If Not String.IsNullOrEmpty(err) Then

            MsgBox(err)
            Exit Sub

        End If

        ' One file per user; the id stored for each row is the same joined key used for the grid
        ' duplicate check.
        Dim filename As String = root + "system\" + current_username & "_jfavourite.crt"
        Dim jFav As New Dictionary(Of String, String)
        Dim abckey As String = ""
        Dim dup As Boolean = False


        ' enc_special holds current_special during the file calls below and is emptied after the
        ' write loop.
        enc_special = current_special

        ' This pass only sets dup. The first ticked row for which fw.SeekRecord returns a
        ' non-empty key brings up one prompt, and either answer leaves the loop, so the user is
        ' asked at most once and the answer covers all rows.
        For Each row As DataGridViewRow In DataGridViewJDM.Rows

            If row.IsNewRow Then Continue For

            If row.Cells("jcheckbox").Value = 0 Then Continue For

            If File.Exists(filename) Then


                If row.Cells("jarn").Value Is Nothing Then
                    row.Cells("jarn").Value = ""
                End If
                abckey = fw.SeekRecord(filename, "id", row.Cells("jbc").Value.ToString.Trim + row.Cells("jarn").Value.ToString.Trim + row.Cells("jrrn").Value.ToString.Trim)

                ' An empty result moves on to the next row.
                If String.IsNullOrEmpty(abckey) Then


                Else

                    If MsgBox("Duplicate record(s) found, would you like to update all?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit For
                    Else
                        dup = True
                        Exit For
                    End If

                End If

            End If

        Next


        For Each row As DataGridViewRow In DataGridViewJDM.Rows

            If row.IsNewRow Then Continue For

            If row.Cells("jcheckbox").Value = 0 Then Continue For

            If row.Cells("jbn").Value Is Nothing Then row.Cells("jbn").Value = ""
            If row.Cells("jarn").Value Is Nothing Then row.Cells("jarn").Value = ""
            ' jFav is cleared and refilled for each row; apart from id, its keys are the TextBoxJF
            ' names paired with the grid columns.
            jFav.Clear()
            jFav.Add("id", row.Cells("jbc").Value.ToString.Trim + row.Cells("jarn").Value.ToString.Trim + row.Cells("jrrn").Value.ToString.Trim)
            jFav.Add("TextBoxJFbc", row.Cells("jbc").Value.ToString.Trim)
            jFav.Add("TextBoxJFbn", row.Cells("jbn").Value.ToString.Trim)
            jFav.Add("TextBoxJFamount", row.Cells("jamount").Value.ToString.Trim)
            jFav.Add("TextBoxJFrrn", row.Cells("jrrn").Value.ToString.Trim)
            jFav.Add("TextBoxJFarn", row.Cells("jarn").Value.ToString.Trim)

            If File.Exists(filename) Then

                ' The id is looked up again for each row: an empty result means InsertRecord, a
                ' key means UpdateRecord with that key when dup is True, and otherwise the row is
                ' skipped.
                abckey = fw.SeekRecord(filename, "id", row.Cells("jbc").Value.ToString.Trim + row.Cells("jarn").Value.ToString.Trim + row.Cells("jrrn").Value.ToString.Trim)

                If String.IsNullOrEmpty(abckey) Then

                    fw.InsertRecord(filename, jFav)

                Else

                    If dup Then
                        fw.UpdateRecord(filename, abckey, jFav)

                    Else

                        Continue For
                    End If


                End If
            Else

                ' With no file yet, every ticked row goes to InsertRecord.
                fw.InsertRecord(filename, jFav)

            End If

        Next
        enc_special = ""


        ' This message is shown whether or not rows were skipped, and LoadGridJFavourite runs only
        ' after all writes.
        log = "OP-0034 : All the non-duplicated lines added as favourite."
        MsgBox(log)
        logUAL()
        LoadGridJFavourite()

    End Sub


End Class
