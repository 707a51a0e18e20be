' Keeps a grid of payment lines (beneficiary, account, amount, bank and ID fields) in step with
' one .dat file per value date and user, under a folder named from the first four characters of
' the date picker's text. Choosing a date clamps it to a working day within thirty days and
' reloads the grid from that file. Grid edits and passport-number typing write the whole grid back
' through a temp file. enc_special is set to current_special only around the fr/fw file calls,
' PDMformnomove blocks row creation during a load, and directreturn stops the date handler from
' re-entering itself.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the passport text box into the "pn" cell of the first selected cell's row, so at
    ''' least one cell must be selected.
    ''' </summary>
    Private Sub TextBoxPDMpn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMpn.TextChanged
        Dim columnIndex As Integer = DataGridViewPDM.SelectedCells(0).ColumnIndex
        Dim rowIndex As Integer = DataGridViewPDM.SelectedCells(0).RowIndex

        ' Rows.Add puts the row in front of the new-row placeholder, so rowIndex then points at a
        ' real row. PDMloadfile sets PDMformnomove to True, which stops a load from adding rows
        ' here.
        If DataGridViewPDM.NewRowIndex = rowIndex And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()
        End If

        DataGridViewPDM.Rows(rowIndex).Cells("pn").Value = TextBoxPDMpn.Text

        DataGridViewPDM.Rows(rowIndex).Cells("pn").Selected = True

        ' Every keystroke rewrites the whole file for the current date and user.
        PDMsavefile()
    End Sub

    ''' <summary>
    ''' Adds up the amount cells into TextBoxPDMtotal and cleans each row's nic cell as a side
    ''' effect; for example amounts "10.5" and "abc" give a total of 10.50, and the "abc" cell
    ''' becomes "0.00".
    ''' </summary>
    Private Sub PDMTotal()
        Dim _total As Double = 0.0

        Dim rNum As Regex = New Regex("\D")

        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If IsNumeric(row.Cells("amount").Value) Then
                ' Value is an Object, so the string is converted to a number by late binding as it
                ' is added.
                _total += row.Cells("amount").Value
            Else
                row.Cells("amount").Value = "0.00"
            End If

            If row.Cells("nic").Value IsNot Nothing Then
                ' Drops every non-digit character, so "880101-14-5678" becomes "880101145678".
                row.Cells("nic").Value = rNum.Replace(row.Cells("nic").Value.ToString(), String.Empty)
            End If
        Next

        TextBoxPDMtotal.Text = FormatNumber(_total, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the title and payer text boxes from the file for the picked date and
    ''' user, one grid row per non-blank line.
    ''' </summary>
    Private Sub PDMloadfile()
        enc_special = current_special

        Dim file_contents() As String = fr.ReadFile(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "-" & current_username & ".dat")

        ' Clearing the grid first makes the running index _line match each row's position after
        ' each Rows.Add.
        DataGridViewPDM.Rows.Clear()

        PDMformnomove = True

        TextBoxPDMtitle.Text = ""
        TextBoxPDMrrp.Text = ""
        TextBoxPDMopd.Text = ""

        Dim _rlog As Dictionary(Of String, String)
        Dim _line As Integer = 0

        Dim _signal As Boolean = False


        For Each line As String In file_contents
            If line = "" Then
                Continue For
            End If

            _rlog = fr.ReadRecord(line)

            DataGridViewPDM.Rows.Add()

            ' Each record carries these header fields, so the values from the last record that has
            ' them are the ones shown.
            If ContainsDic(_rlog.Keys, "title") Then
                TextBoxPDMtitle.Text = _rlog("title")
            End If
            If ContainsDic(_rlog.Keys, "Recipient Reference for Payer") Then
                TextBoxPDMrrp.Text = _rlog("Recipient Reference for Payer")
            End If
            If ContainsDic(_rlog.Keys, "Other Payment Details for Payer") Then
                TextBoxPDMopd.Text = _rlog("Other Payment Details for Payer")
            End If


            ' Every key except title and the two payer fields is read without a check, so each
            ' record must contain all of these keys.
            DataGridViewPDM.Rows(_line).Cells("bn").Value = _rlog("Beneficiary Name")
            DataGridViewPDM.Rows(_line).Cells("ba").Value = _rlog("Beneficiary Account")
            DataGridViewPDM.Rows(_line).Cells("amount").Value = _rlog("Amount")
            DataGridViewPDM.Rows(_line).Cells("rbi").Value = _rlog("Receiving Bank ID")
            DataGridViewPDM.Rows(_line).Cells("pd").Value = _rlog("Recipient Other Payment Details")
            DataGridViewPDM.Rows(_line).Cells("rr").Value = _rlog("Recipient Reference")
            DataGridViewPDM.Rows(_line).Cells("nic").Value = _rlog("New IC")
            DataGridViewPDM.Rows(_line).Cells("oic").Value = _rlog("Old IC")
            DataGridViewPDM.Rows(_line).Cells("brn").Value = _rlog("Business Reg No")
            DataGridViewPDM.Rows(_line).Cells("pn").Value = _rlog("Passport No")

            _line = _line + 1

            ' These stay at the last record's values, and PDMsavefile writes them back on the next
            ' save. The amend user is always set to the current user, whatever the file says.
            lastmakeusername = _rlog("Last Make Username")
            lastamendusername = current_username
            lastmakedate = _rlog("Last Make Date")
            lastamenddate = _rlog("Last Amend Date")

            LabelPDMmake.Text = "Last Make by " & _rlog("Last Make Username") & " " & _rlog("Last Make Date")
            LabelPDMamend.Text = "Last Amend by " & _rlog("Last Amend Username") & " " & _rlog("Last Amend Date")

            _signal = True
        Next
        enc_special = ""


        ' An empty or blank-only file adds no rows, so the labels show the current user and the
        ' current time instead.
        If _signal = False Then
            LabelPDMmake.Text = "Last Make by " & current_username & " " & Date.Now.ToString("dd/MM/yyyy HH:mm:ss")
            LabelPDMamend.Text = "Last Amend by " & current_username & " " & Date.Now.ToString("dd/MM/yyyy HH:mm:ss")
        End If

        PDMformnomove = False
    End Sub

    ''' <summary>
    ''' Limits the picked value date to the range from now to thirty days ahead, moves weekends to a
    ''' weekday, then reloads the grid for that date.
    ''' </summary>
    Private Sub DateTimePickerPDMvaluedate_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerPDMvaluedate.ValueChanged

        ' Setting Value below raises ValueChanged again; this flag makes those nested calls return
        ' at once, so only the outer call reloads.
        If directreturn Then
            Exit Sub
        End If

        directreturn = True

        ' The comparison uses Ticks and so includes the time of day: an earlier time today is also
        ' moved up to the current moment.
        If DateTimePickerPDMvaluedate.Value.Ticks < Date.Now.Ticks Then
            DateTimePickerPDMvaluedate.Value = Date.Now
        Else
            If DateTimePickerPDMvaluedate.Value.Ticks > Date.Now.AddDays(30).Ticks Then
                DateTimePickerPDMvaluedate.Value = Date.Now.AddDays(30)
            End If
        End If

        ' A Saturday moves forward two days and a Sunday one day, so both land on the
        ' following Monday. If that Monday is past the 30-day cap, the preceding Friday is used.
        If DateTimePickerPDMvaluedate.Value.DayOfWeek = DayOfWeek.Saturday Then
            ' Example: if the thirty-day limit falls on a Sunday and Saturday is picked, Saturday
            ' plus two is Monday, which is past the limit, so minus three gives Friday.
            DateTimePickerPDMvaluedate.Value = DateTimePickerPDMvaluedate.Value.AddDays(2)
            If DateTimePickerPDMvaluedate.Value.Ticks > Date.Now.AddDays(30).Ticks Then
                DateTimePickerPDMvaluedate.Value = DateTimePickerPDMvaluedate.Value.AddDays(-3)
            End If

            ' logUAL is called after log is set, and the same text is then shown to the user.
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()

            MsgBox(log)
        Else
            If DateTimePickerPDMvaluedate.Value.DayOfWeek = DayOfWeek.Sunday Then
                DateTimePickerPDMvaluedate.Value = DateTimePickerPDMvaluedate.Value.AddDays(1)
                If DateTimePickerPDMvaluedate.Value.Ticks > Date.Now.AddDays(30).Ticks Then
                    DateTimePickerPDMvaluedate.Value = DateTimePickerPDMvaluedate.Value.AddDays(-3)
                End If

                log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
                logUAL()

                MsgBox(log)
            End If
        End If

        directreturn = False

        PDMloadfile()

        ' Selects the first cell so the passport handler, which reads SelectedCells(0), has a cell
        ' to use.
        DataGridViewPDM.Rows(0).Cells(0).Selected = True
    End Sub

    ''' <summary>
    ''' Writes every grid row except the new-row placeholder to a temp file as one record each, then
    ''' swaps the temp file in for the real file of this date and user.
    ''' </summary>
    Private Sub PDMsavefile()

        ' If the temp file for this date and user is already present, it is left over from a save
        ' that did not finish, so it is removed before writing again.
        If File.Exists(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "_temp-" & current_username & ".dat") Then
            File.Delete(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "_temp-" & current_username & ".dat")
        End If

        enc_special = current_special
        ' PDMcsv is rebuilt from the grid on every save, one comma-joined line per row.
        PDMcsv.Clear()

        Dim _rlog As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim _rr As List(Of String) = New List(Of String)

        Dim _filenamei As String = DateTimePickerPDMvaluedate.Text & "-" & current_username & ".dat"

        ' The first save for this date and user sets the make user and date and logs the creation
        ' with status Pending. Later saves keep the make values taken from the file.
        If Not File.Exists(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & _filenamei) Then
            lastmakeusername = current_username
            lastmakedate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")

            log = "OP-0033 : Created a GIRO File(" & current_special & DateTimePickerPDMvaluedate.Text & "-" & current_username & ")"
            logstatus = "Pending"
            logUAL()
            logMD()
        End If

        lastamendusername = current_username
        lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")

        ' All keys are added once here; the loop only overwrites the per-row ones. Header fields
        ' such as Total RM and Debit Account are therefore repeated in every record.
        _rlog.Add("Filename", _filenamei)
        _rlog.Add("Last Make Username", lastmakeusername)
        _rlog.Add("Last Amend Username", current_username)
        _rlog.Add("Last Make Date", lastmakedate)
        _rlog.Add("Last Amend Date", lastamenddate)
        _rlog.Add("Total RM", TextBoxPDMtotal.Text)
        _rlog.Add("Value Date", DateTimePickerPDMvaluedate.Text)
        _rlog.Add("Debit Account", TextBoxPDMdebitaccount.Text)
        _rlog.Add("title", TextBoxPDMtitle.Text)
        _rlog.Add("Recipient Reference for Payer", TextBoxPDMrrp.Text)
        _rlog.Add("Other Payment Details for Payer", TextBoxPDMopd.Text)
        _rlog.Add("Account Name", TextBoxPDMaccountname.Text)
        _rlog.Add("Line", "")
        _rlog.Add("Beneficiary Name", "")
        _rlog.Add("Beneficiary Account", "")
        _rlog.Add("Amount", "")
        _rlog.Add("Receiving Bank ID", "")
        _rlog.Add("Recipient Other Payment Details", "")
        _rlog.Add("Recipient Reference", "")
        _rlog.Add("New IC", "")
        _rlog.Add("Old IC", "")
        _rlog.Add("Business Reg No", "")
        _rlog.Add("Passport No", "")

        ' Line numbers start at 1, while grid rows start at 0.
        Dim _line As Integer = 1

        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If row.IsNewRow Then
                Continue For
            End If

            _rlog.Item("Line") = _line.ToString
            _rlog.Item("Beneficiary Name") = CType(row.Cells("bn").Value, String)
            _rlog.Item("Beneficiary Account") = CType(row.Cells("ba").Value, String)
            _rlog.Item("Amount") = CType(row.Cells("amount").Value, String)
            _rlog.Item("Receiving Bank ID") = CType(row.Cells("rbi").Value, String)
            _rlog.Item("Recipient Other Payment Details") = CType(row.Cells("pd").Value, String)
            _rlog.Item("Recipient Reference") = CType(row.Cells("rr").Value, String)
            _rlog.Item("New IC") = CType(row.Cells("nic").Value, String)
            _rlog.Item("Old IC") = CType(row.Cells("oic").Value, String)
            _rlog.Item("Business Reg No") = CType(row.Cells("brn").Value, String)
            _rlog.Item("Passport No") = CType(row.Cells("pn").Value, String)

            ' An empty cell adds nothing between its commas, so every line has exactly ten fields.
            ' A comma inside a value is not escaped.
            PDMcsv.Add(row.Cells("bn").Value & "," & row.Cells("ba").Value & "," & row.Cells("amount").Value & "," & row.Cells("rbi").Value & "," & row.Cells("pd").Value & "," & row.Cells("rr").Value & "," & row.Cells("nic").Value & "," & row.Cells("oic").Value & "," & row.Cells("brn").Value & "," & row.Cells("pn").Value)

            ' The dictionary is reused for the next row, so each record is turned into a String
            ' here before its values change.
            _rr.Add(fw.WriteRecord(_rlog))

            _line = _line + 1
        Next

        ' If the grid has only its placeholder row, the file is written with no records, and a
        ' later load shows the "now" labels.
        fw.WriteFile(_rr.ToArray, root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "_temp-" & current_username & ".dat")

        ' File.Move throws if the destination exists, so an existing file is replaced instead and
        ' keeps its old content if the replace fails. The new content is already complete in the
        ' temp file by this point.
        If File.Exists(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & _filenamei) Then
            File.Replace(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "_temp-" & current_username & ".dat", root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & _filenamei, Nothing)
        Else
            File.Move(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerPDMvaluedate.Text & "_temp-" & current_username & ".dat", root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & current_special & _filenamei)
        End If

        ' Clearing enc_special after the file is in place restores the state that PDMloadfile also
        ' leaves behind.
        enc_special = ""
    End Sub

    Private Sub DataGridViewPDM_CellContextMenuStripNeeded(sender As Object, e As DataGridViewCellContextMenuStripNeededEventArgs) Handles DataGridViewPDM.CellContextMenuStripNeeded

    End Sub

    ''' <summary>
    ''' Saves before the number reformatting below, so a reformatted value reaches the file only on
    ''' the next save.
    ''' </summary>
    Private Sub DataGridViewPDM_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDM.CellEndEdit

        PDMsavefile()

        ' Only column index 5 is reformatted: text that converts to Double is rewritten with two
        ' decimals and no digit grouping, for example "1234.5" becomes "1234.50". Text that fails
        ' to convert raises an exception, which is swallowed, so the cell keeps what was typed.
        If e.ColumnIndex = 5 Then
            Dim _numstr As String = CType(DataGridViewPDM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, String)

            Try
                Dim _value As Double = _numstr
                DataGridViewPDM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(_value, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Catch ex As Exception

            End Try


        End If
    End Sub

End Class
