' Previews a batch of GIRO payment rows in a grid, marks invalid cells, and turns the rows into a
' bank payment file plus a history data file. Each time the form is activated, ValidateValues
' re-checks the grid and shows a pass/fail label with a per-line error list. The two generate
' buttons call PDMgenerate, encrypted or not. PDMgenerate validates the rows again, then collects
' them in a sorted dictionary and asks for confirmation. It writes one fw record per row to a .dat
' file and builds the F/H/T/A text payload for the chosen output file, using module-level state
' such as log, options_rbi, the current_* values and enc_special.
Imports System.IO

''' <summary>
''' PDMgenerate reads grid cells by column name (cpbn, cpba, cpamount, …), while ValidateValues
''' reads them by position 0–9, so column names and column order must both stay aligned.
''' </summary>
Public Class FormGiroPreview
    ''' <summary>
    ''' Closes the preview without writing any file.
    ''' </summary>
    Private Sub ButtonPDMCPCancel_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Activated fires every time the form regains focus, so the validation colours and error text
    ''' are refreshed after each return to the form, not only on first display.
    ''' </summary>
    Private Sub FormGiroPreview_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call ValidateValues()
    End Sub

    ''' <summary>
    ''' Encrypted selects a .mzh file written through fw.InsertText or a .text file written with a
    ''' StreamWriter. Any validation failure stops the method before a dialog opens or a file is
    ''' written.
    ''' </summary>
    Private Sub PDMgenerate(ByVal Encrypted As Boolean)
        Dim message_error As String = ""
        Dim PDparty As New SortedDictionary(Of String, recordPDM)
        Dim PDperson As recordPDM
        ' Each flag makes its error code appear once in the message box and the log, while every
        ' failing cell of that kind is still coloured yellow.
        Dim bn_empty As Boolean = False
        Dim ba_empty As Boolean = False
        Dim amount_empty As Boolean = False
        Dim rbi_empty As Boolean = False
        Dim rbi_valid As Boolean = False
        Dim pd_empty As Boolean = False
        Dim rr_empty As Boolean = False
        Dim nic_long As Boolean = False
        Dim oic_long As Boolean = False
        ' Holds the full option text matched for the current row. It is not reset per row, but a
        ' failed match always sets an error, and that exits before any output.
        Dim rbi_code As String = ""

        ' With no rows at all, OP-0020 is logged and shown, and nothing else runs.
        If DataGridViewPDMCP.Rows.Count = 0 Then
            log = "OP-0020 : Blank form."
            Call logUAL()
            message_error += vbNewLine + log
            MsgBox(message_error)
            Exit Sub
        End If

        For Each row As DataGridViewRow In DataGridViewPDMCP.Rows

            ' The grid's placeholder input row holds no data and would fail every check, so it is
            ' skipped.
            If row.IsNewRow Then Continue For

            ' Resetting the colours first leaves only cells that fail in this run highlighted.
            ' Turning DBNull into "" lets the later Trim, IsNullOrEmpty and string concatenation
            ' work on every cell.
            For Each cell As DataGridViewCell In row.Cells
                cell.Style.BackColor = Color.White
                If cell.Value Is DBNull.Value Then cell.Value = ""
            Next

            If String.IsNullOrEmpty(Trim(row.Cells("cpbn").Value)) Then
                If Not bn_empty Then
                    log = "OP-0021 : Invalid Beneficiary Name."
                    Call logUAL()
                    bn_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cpbn").Style.BackColor = Color.Yellow
            End If
            If String.IsNullOrEmpty(Trim(row.Cells("cpba").Value)) Then
                If Not ba_empty Then
                    log = "OP-0022 : Invalid Beneficiary Account."
                    Call logUAL()
                    ba_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cpba").Style.BackColor = Color.Yellow
            End If

            ' Or evaluates both sides. An empty cell is also non-numeric, so it is flagged either
            ' way.
            If String.IsNullOrEmpty(Trim(row.Cells("cpamount").Value)) Or Not IsNumeric(row.Cells("cpamount").Value) Then
                If Not amount_empty Then
                    log = "OP-0023 : Invalid Amount."
                    Call logUAL()
                    amount_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cpamount").Style.BackColor = Color.Yellow
            End If
            ' Amounts must be greater than 0 and at most 1,000,000. For example, 0 and 1000000.01
            ' are flagged and 1000000 passes. Sharing amount_empty with the check above keeps
            ' OP-0023 to a single message.
            If IsNumeric(row.Cells("cpamount").Value) Then
                If CDbl(row.Cells("cpamount").Value) <= 0.0 Or CDbl(row.Cells("cpamount").Value) > 1000000 Then
                    If Not amount_empty Then
                        log = "OP-0023 : Invalid Amount."
                        Call logUAL()
                        amount_empty = True
                        message_error += vbNewLine + log
                    End If
                    row.Cells("cpamount").Style.BackColor = Color.Yellow
                End If
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("cprbi").Value)) Then
                If Not rbi_empty Then
                    log = "OP-0024 : Invalid Receiving Bank ID."
                    Call logUAL()
                    rbi_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cprbi").Style.BackColor = Color.Yellow
            Else
                ' Reset per row, because one row's match must not validate the next row.
                rbi_valid = False
                For Each key In options_rbi.Keys
                    ' Prefixing "|" means the cell must equal the text before " - " at the very
                    ' start of an option value. For example, cell "ABC" matches "ABC - Name", but
                    ' "BC" does not. If several options match, the last one wins.
                    If ("|" + options_rbi(key)).Contains("|" & row.Cells("cprbi").Value & " - ") Then
                        rbi_valid = True
                        rbi_code = options_rbi(key)
                    End If
                Next
                If Not rbi_valid Then
                    If Not rbi_empty Then
                        log = "OP-0024 : Invalid Receiving Bank ID."
                        Call logUAL()
                        rbi_empty = True
                        message_error += vbNewLine + log
                    End If
                    row.Cells("cprbi").Style.BackColor = Color.Yellow
                End If
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("cppd").Value)) Then
                If Not pd_empty Then
                    log = "OP-0025 : Invalid Recipient Other Payment Details."
                    Call logUAL()
                    pd_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cppd").Style.BackColor = Color.Yellow
            End If
            If String.IsNullOrEmpty(Trim(row.Cells("cprr").Value)) Then
                If Not rr_empty Then
                    log = "OP-0026 : Invalid Recipient Reference."
                    Call logUAL()
                    rr_empty = True
                    message_error += vbNewLine + log
                End If
                row.Cells("cprr").Style.BackColor = Color.Yellow
            End If
            ' Dashes are removed from the grid cell itself, so the cleaned value is shown and
            ' stored. The new IC must then be exactly 12 characters, and an empty cell is not
            ' checked.
            If Not String.IsNullOrEmpty(row.Cells("cpnic").Value) Then
                row.Cells("cpnic").Value = row.Cells("cpnic").Value.ToString().Replace("-", "")
                If Not row.Cells("cpnic").Value.ToString().Length = 12 Then
                    If Not nic_long Then
                        log = "OP-0027 : Invalid New IC length (Correct Format should be 801231051212)."
                        Call logUAL()
                        nic_long = True
                        message_error += vbNewLine + log
                    End If
                    row.Cells("cpnic").Style.BackColor = Color.Yellow
                End If
            End If
            ' The old IC is only checked for a minimum of 7 characters here. An empty value is
            ' allowed.
            If Not String.IsNullOrEmpty(row.Cells("cpoic").Value) Then
                If row.Cells("cpoic").Value.ToString().Length < 7 Then
                    If Not oic_long Then
                        log = "OP-0028 : Invalid Old IC length."
                        Call logUAL()
                        oic_long = True
                        message_error += vbNewLine + log
                    End If
                    row.Cells("cpoic").Style.BackColor = Color.Yellow
                End If
            End If

            ' A record is built even for rows that failed validation. The whole dictionary is
            ' discarded if any error was found.
            PDperson = New recordPDM()
            PDperson.ba = row.Cells("cpba").Value
            PDperson.bn = row.Cells("cpbn").Value
            If IsNumeric(row.Cells("cpamount").Value) Then
                ' Formats to two decimals without digit grouping, so "1234.5" becomes "1234.50".
                ' This keeps commas out of the 11-wide amount field in the T line.
                PDperson.amount = FormatNumber(row.Cells("cpamount").Value, 2, , , TriState.False)
            End If
            PDperson.rbi = rbi_code
            PDperson.pd = row.Cells("cppd").Value
            PDperson.rr = row.Cells("cprr").Value
            PDperson.nic = row.Cells("cpnic").Value
            PDperson.oic = row.Cells("cpoic").Value
            PDperson.brn = row.Cells("cpbrn").Value
            PDperson.pn = row.Cells("cppn").Value
            ' The key is bank ID, then account, then name, then row index. The sorted dictionary
            ' therefore orders output by bank ID first. The appended row index keeps duplicate
            ' rows from throwing on Add.
            PDparty.Add(row.Cells("cprbi").Value & row.Cells("cpba").Value & row.Cells("cpbn").Value & row.Index, PDperson)

        Next

        ' All messages are shown together, and generation stops.
        If Not String.IsNullOrEmpty(message_error) Then
            MsgBox(message_error)
            Exit Sub
        End If

        If MsgBox("Please ensure Beneficiary Account No. & ID no. are accurate." + vbNewLine + "Confirm to generate GIRO File?", MsgBoxStyle.YesNo, "Generate GIRO File") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' enc_special is assigned here and again before each write. It is cleared after success or
        ' after an invalid-path failure.
        enc_special = current_special

        ' Date and time are captured once, so the file name and every H line share the same
        ' timestamp. DN.Substring(2) later turns yyyyMMdd into yyMMdd.
        Dim DN As String = Now.ToString("yyyyMMdd")
        Dim DT As String = Now.ToString("HHmmss")
        If Encrypted Then
            SaveFileDialogMizuho.FileName = "GIRO-" + DN + DT + "-" + TextBoxPDMCPtitle.Text + ".mzh"
            SaveFileDialogMizuho.Filter = "Mizuho Paysett (*.mzh) | *.mzh"
        Else
            SaveFileDialogMizuho.FileName = "GIRO-" + DN + DT + "-" + TextBoxPDMCPtitle.Text + ".text"
            SaveFileDialogMizuho.Filter = "Mizuho Non-encrypted Paysett (*.text) | *.text"
        End If

        Dim main_bank_payload As String = ""
        Dim bank_payload As String = ""
        Dim bank_payload_H As String = ""
        Dim rbi_payload_H_prev As String = ""
        Dim filename_0 As String = ""
        Dim rbi_payload_H_current As String

        Dim realdat As String = current_special + DateTimePickerPDMCPvaluedate.Text + "-" + current_username + ".dat"
        ' The history name is made of special + value date text + "_" + a timestamp + "-" +
        ' username + ".dat". It names the stored data file and is the basis for the automatic
        ' output name.
        Dim realdatHIST As String = current_special + DateTimePickerPDMCPvaluedate.Text + "_" + DateTime.Now.ToString("yyyyMMddHHmmss") + "-" + current_username + ".dat"

        ' Option "1" asks the user for a path. Any other value uses folderoption_1_path, if that
        ' folder exists. Cancelling the dialog leaves filename_0 empty, so nothing is written and
        ' no message appears.
        If folderoption_1 = "1" Then
            If SaveFileDialogMizuho.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If MsgBox("Confirm to save the GIRO File as " + SaveFileDialogMizuho.FileName + "?", MsgBoxStyle.YesNo, "Generate GIRO File") = MsgBoxResult.No Then
                    Exit Sub
                End If
                filename_0 = SaveFileDialogMizuho.FileName
            End If
        Else
            If System.IO.Directory.Exists(folderoption_1_path) Then
                ' The automatic name swaps .dat for .mzh, drops "Yes", and puts the title in place
                ' of the username.
                filename_0 = folderoption_1_path + "\GIRO-" + realdatHIST.Replace(".dat", ".mzh").Replace("Yes", "").Replace(current_username, TextBoxPDMCPtitle.Text)
            End If

        End If

        If Not String.IsNullOrEmpty(filename_0) Then
            ' The header keys are filled once. The per-row keys are overwritten on each pass, so
            ' each WriteRecord call receives the header values together with the current row's
            ' values.
            Dim record As New Dictionary(Of String, String)()
            Dim content As New List(Of String)()
            Dim fn_0 As String = realdatHIST
            lastamendusername = current_username
            lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
            record.Add("Filename", realdatHIST)
            record.Add("Last Make Username", lastmakeusername)
            record.Add("Last Amend Username", current_username)
            record.Add("Last Make Date", lastmakedate)
            record.Add("Last Amend Date", lastamenddate)
            record.Add("Total RM", TextBoxPDMCPtotal.Text)
            record.Add("Value Date", DateTimePickerPDMCPvaluedate.Text)
            record.Add("Debit Account", TextBoxPDMCPdebitaccount.Text)
            record.Add("title", TextBoxPDMCPtitle.Text)
            record.Add("Recipient Reference for Payer", TextBoxPDMCPrrp.Text)
            record.Add("Other Payment Details for Payer", TextBoxPDMCPopd.Text)
            record.Add("Account Name", TextBoxPDMCPaccountname.Text)
            record.Add("Line", "")
            record.Add("Beneficiary Name", "")
            record.Add("Beneficiary Account", "")
            record.Add("Amount", "")
            record.Add("Receiving Bank ID", "")
            record.Add("Recipient Other Payment Details", "")
            record.Add("Recipient Reference", "")
            record.Add("New IC", "")
            record.Add("Old IC", "")
            record.Add("Business Reg No", "")
            record.Add("Passport No", "")
            ' F line: payer reference and other payment details, each padded to 20 characters.
            ' PadRight does not truncate, so longer text widens the field.
            main_bank_payload += "F;" + TextBoxPDMCPrrp.Text.PadRight(20, " ") + ";" + TextBoxPDMCPopd.Text.PadRight(20, " ") + ";"
            main_bank_payload += vbNewLine
            Dim index As Integer = 1
            ' Rows are written in sorted key order. index numbers the lines from 1 and, after the
            ' loop, gives the transaction count plus one.
            For Each key In PDparty.Keys
                record("Line") = index.ToString()
                record("Beneficiary Name") = PDparty(key).bn
                record("Beneficiary Account") = PDparty(key).ba
                record("Amount") = PDparty(key).amount
                record("Receiving Bank ID") = PDparty(key).rbi
                record("Recipient Other Payment Details") = PDparty(key).pd
                record("Recipient Reference") = PDparty(key).rr
                record("New IC") = PDparty(key).nic
                record("Old IC") = PDparty(key).oic
                record("Business Reg No") = PDparty(key).brn
                record("Passport No") = PDparty(key).pn
                content.Add(fw.WriteRecord(record))
                ' rbicode(0) is the text before the first " - ", and Substring(0, Length - 1)
                ' drops its last character. For example, "ABCD - Name" gives the head "ABC".
                Dim rbicode As String() = Split(PDparty(key).rbi, " - ")
                Dim rbibhead As String = rbicode(0)
                ' The account name is cut to 16 characters in the H line.
                If current_accountname.Length > 16 Then
                    rbi_payload_H_current = ("H;" + DateTimePickerPDMCPvaluedate.Text + ";" + DN.Substring(2) + ";" + DT + ";" + current_clientid + ";" + current_accountname.Substring(0, 16) + ";" + current_debitaccount + ";" + rbibhead.Substring(0, rbibhead.Length - 1) + ";")
                Else
                    rbi_payload_H_current = ("H;" + DateTimePickerPDMCPvaluedate.Text + ";" + DN.Substring(2) + ";" + DT + ";" + current_clientid + ";" + current_accountname + ";" + current_debitaccount + ";" + rbibhead.Substring(0, rbibhead.Length - 1) + ";")
                End If

                ' Every field but the bank head is fixed within one run. A new H line is therefore
                ' written only when the bank head changes, and sorting by bank ID keeps rows for
                ' one bank together. The header then adds the options_rbi key whose value equals
                ' the row's full bank text, or an empty string if none matches.
                If rbi_payload_H_current <> rbi_payload_H_prev Then
                    main_bank_payload += rbi_payload_H_current
                    rbi_payload_H_prev = rbi_payload_H_current
                    rbibhead = ""
                    For Each rbikey As String In options_rbi.Keys
                        If options_rbi(rbikey) = PDparty(key).rbi Then
                            rbibhead = rbikey
                        End If
                    Next
                    main_bank_payload += rbibhead + ";"
                    main_bank_payload += vbNewLine
                End If
                ' T line: "T;22;", the bank head, the account padded to 17, "; ;", the name padded
                ' to 16, the amount left-padded to 11, then ";10;".
                main_bank_payload += "T;22;"
                rbicode = Split(PDparty(key).rbi, " - ")
                rbibhead = rbicode(0)
                main_bank_payload += rbibhead.Substring(0, rbibhead.Length - 1) + ";"
                main_bank_payload += PDparty(key).ba.PadRight(17, " ") + "; ;"
                main_bank_payload += PDparty(key).bn.PadRight(16, " ") + ";"
                main_bank_payload += PDparty(key).amount.PadLeft(11, " ") + ";10;"
                ' In VB, Nothing = "" is True, so missing identity fields count as empty. The line
                ' ends in " 0;" when no identity value is given and " 5;" when at least one is.
                If PDparty(key).nic = "" And PDparty(key).oic = "" And PDparty(key).brn = "" And PDparty(key).pn = "" Then
                    main_bank_payload += " 0;"
                Else
                    main_bank_payload += " 5;"

                End If
                main_bank_payload += vbNewLine

                ' The payer account name is cut to 80 characters in the A line.
                If current_accountname.Length > 80 Then
                    main_bank_payload += "A;" + current_accountname.Substring(0, 80) + ";"
                Else
                    main_bank_payload += "A;" + current_accountname + ";"
                End If

                main_bank_payload += vbNewLine
                ' The payment details are padded to 20 characters, and the recipient reference
                ' follows directly with no separator.
                main_bank_payload += "A;" + PDparty(key).pd.PadRight(20, " ") + PDparty(key).rr + ";"
                main_bank_payload += vbNewLine
                ' An identity A line is written only when at least one ID is present. Each missing
                ' value becomes "" before padding to 12, 8, 20 and 20 characters, which gives a
                ' 60-character block when every value fits.
                If PDparty(key).nic = "" And PDparty(key).oic = "" And PDparty(key).brn = "" And PDparty(key).pn = "" Then
                Else
                    Dim nicz As String = Nothing
                    Dim oicz As String = Nothing
                    Dim brnz As String = Nothing
                    Dim pnz As String = Nothing
                    Try
                        nicz = PDparty(key).nic
                    Catch ex As Exception
                    End Try
                    Try
                        oicz = PDparty(key).oic
                    Catch ex As Exception
                    End Try
                    Try
                        brnz = PDparty(key).brn
                    Catch ex As Exception
                    End Try
                    Try
                        pnz = PDparty(key).pn
                    Catch ex As Exception
                    End Try
                    If nicz Is Nothing Then nicz = ""
                    If oicz Is Nothing Then oicz = ""
                    If brnz Is Nothing Then brnz = ""
                    If pnz Is Nothing Then pnz = ""
                    main_bank_payload += "A;" + nicz.PadRight(12, " ") + oicz.ToString().PadRight(8, " ") + brnz.ToString().PadRight(20, " ") + pnz.ToString().PadRight(20, " ") + ";"
                    main_bank_payload += vbNewLine
                End If
                index += 1
            Next
            enc_special = current_special

            ' The folder name is the first four characters of the value date text. This relies on
            ' the picker's text beginning with the year.
            fw.WriteFile(content.ToArray(), root + "data\" + DateTimePickerPDMCPvaluedate.Text.Substring(0, 4) + "\" + realdatHIST)

            ' The trailer has three blank lines, the total with commas removed, the value date in
            ' dd/MM/yyyy taken from the picker's Value, and the count of written rows.
            main_bank_payload += vbNewLine
            main_bank_payload += vbNewLine
            main_bank_payload += vbNewLine
            main_bank_payload += "Amount:     " + "RM(" + TextBoxPDMCPtotal.Text.Replace(",", "") + ")"
            main_bank_payload += vbNewLine
            main_bank_payload += "Value Date : " + DateTimePickerPDMCPvaluedate.Value.ToString("dd/MM/yyyy")
            main_bank_payload += vbNewLine
            main_bank_payload += "Number of Transactions : " + (index - 1).ToString()

            enc_special = current_special

            ' An existing file is deleted first. The StreamWriter below opens in append mode and
            ' would otherwise add to the old content.
            If File.Exists(filename_0) Then
                File.Delete(filename_0)
            End If
            ' Both branches write the account name line first and the payload after it.
            If Encrypted Then
                fw.InsertText(filename_0, current_accountname)
                fw.InsertText(filename_0, main_bank_payload)
            Else
                Dim sw As New StreamWriter(filename_0, True)
                sw.WriteLine(current_accountname)
                sw.WriteLine(main_bank_payload)
                sw.Close()
            End If

            ' The same message is shown, written by logUAL, and passed to logMD with logstatus set
            ' to "Generated".
            log = "OP-0032 : File converted successfully and saved as " + filename_0
            logstatus = "Generated"
            MsgBox(log)
            Call logUAL()
            Call logMD()
            log = "OP-0033 : Created a GIRO File(" + current_special + DateTimePickerPDMCPvaluedate.Text + "-" + current_username + ")"

            ' The source grid and payer reference on FormOperation are cleared so the same batch
            ' is not generated twice. The preview then closes.
            FormOperation.DataGridViewPDMCP.Rows.Clear()
            FormOperation.TextBoxPDMCPrrp.Clear()
            Me.Close()

            enc_special = ""
            GC.Collect()

        Else
            ' An "Invalid path" message appears only for option "2". Other options with a missing
            ' folder end silently.
            If folderoption_1 = "2" Then
                log = "OP-0029 : Invalid path."
                MsgBox(log)
                Call logUAL()
                enc_special = ""
                Exit Sub
            End If
        End If


    End Sub

    ''' <summary>
    ''' Produces the encrypted .mzh output.
    ''' </summary>
    Private Sub ButtonPDMCPgenerate_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPgenerate.Click
        Call PDMgenerate(True)
    End Sub

    ''' <summary>
    ''' Produces the plain .text output.
    ''' </summary>
    Private Sub ButtonPDMCPgenerateNE_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPgenerateNE.Click
        Call PDMgenerate(False)
    End Sub

    ''' <summary>
    ''' Works on a DataTable copy of the grid and reads columns by position. Error line numbers map
    ''' back to grid row linee - 1, which relies on the table rows matching the grid rows in order.
    ''' Errors turn cells red here, unlike the yellow used in PDMgenerate.
    ''' </summary>
    Public Sub ValidateValues()
        Dim data As DataTable = ModulePreviewValid.ToDataTable(DataGridViewPDMCP)
        Dim message_error As String = ""
        Dim have_value As Boolean = False
        Dim message_error_specific As String = ""
        Dim linee As Integer = 0
        ' An empty payer reference fails the header check and colours the textbox red. Otherwise
        ' the normal control colour is restored.
        If TextBoxPDMCPrrp.Text = "" Then
            message_error_specific = "Payer Reference | Payer Reference is invalid."
            message_error += "Header : " + message_error_specific
            TextBoxPDMCPrrp.BackColor = Color.Red
        Else
            TextBoxPDMCPrrp.BackColor = SystemColors.Control
        End If
        For Each rows As DataRow In data.Rows
            have_value = False
            linee += 1
            ' Replaces Nothing with "" so the ToString and "<>" checks below work on every one of
            ' the ten columns.
            For i = 0 To 9
                If IsNothing(rows(i)) Then rows(i) = ""
            Next
            ' Rows with all ten columns empty are skipped entirely, so blank lines produce no
            ' errors.
            For y = 0 To 9
                If rows(y).ToString() <> "" Then
                    have_value = True
                    Exit For
                End If
            Next
            If have_value Then
                ' A non-empty result from valid_string counts as an error. The length limits
                ' passed (16, 17, 11, 20, 20, 12, 8, 20, 20) match the pad widths used in the
                ' payload. The last argument is True for the first six columns and False for the
                ' four identity columns.
                message_error_specific = ModulePreviewValid.valid_string("Beneficiary Name", rows(0), 16, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(0).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Beneficiary Account", rows(1), 17, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(1).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Amount", rows(2), 11, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(2).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Receiving Bank ID", rows(3), 11, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(3).Style.BackColor = Color.Red
                End If
                ' Uses the same prefix match as PDMgenerate, so the preview and generation agree
                ' on which bank IDs are accepted.
                Dim rbi_valid As Boolean = False
                For Each key In options_rbi.Keys
                    If ("|" + options_rbi(key)).Contains("|" & rows(3) & " - ") Then
                        rbi_valid = True
                    End If
                Next
                If Not rbi_valid Then
                    message_error += "Line " & linee & ": Receiving Bank ID | Receiving Bank ID is invalid."
                    DataGridViewPDMCP.Rows(linee - 1).Cells(3).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Recipient Other Payment Details", rows(4), 20, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(4).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Recipient Reference", rows(5), 20, True)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(5).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("New IC", rows(6), 12, False)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(6).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Old IC", rows(7), 8, False)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(7).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Business Registration No.", rows(8), 20, False)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(8).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_string("Police ID / Army ID / Passport No.", rows(9), 20, False)
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(9).Style.BackColor = Color.Red
                End If
                ' Account, amount and bank ID also go through valid_decimal. A cell can collect
                ' both a length message and a decimal message.
                message_error_specific = ModulePreviewValid.valid_decimal("Beneficiary Account", rows(1))
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(1).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_decimal("Amount", rows(2))
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(2).Style.BackColor = Color.Red
                End If
                message_error_specific = ModulePreviewValid.valid_decimal("Receiving Bank ID", rows(3))
                If message_error_specific <> "" Then
                    message_error += "Line " & linee & ": " & message_error_specific
                    DataGridViewPDMCP.Rows(linee - 1).Cells(3).Style.BackColor = Color.Red
                End If
            End If
        Next
        ' Any collected message shows the error box and a red FAILED label. Otherwise the box is
        ' hidden and the label reads PASSED.
        If message_error <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = message_error
            Label1.Text = "GIRO Validation FAILED"
            Label1.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label1.Text = "GIRO Validation PASSED"
            Label1.ForeColor = Color.White
        End If
    End Sub

    Private Sub FormGiroPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub PanelPDMCP_Paint(sender As Object, e As PaintEventArgs) Handles PanelPDMCP.Paint

    End Sub

    Private Sub DataGridViewPDMCP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDMCP.CellContentClick

    End Sub
End Class
