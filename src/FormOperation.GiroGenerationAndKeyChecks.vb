' Validates the rows of the payment grid and turns them into a GIRO text file of
' semicolon-separated F, H, T and A lines, plus a record file of the same rows. Both generate
' buttons call PDMgenerate, and the flag they pass chooses an encrypted .mzh output through
' fw.InsertText or a plain .text output through a StreamWriter. PDMgenerate checks the payer
' reference and every grid row before anything is written, and stops with one combined message if
' any check fails. It then works out a target path, writes the record file and the GIRO file, and
' reloads the form. While a grid cell is being edited, the key filters below are attached to the
' editing control according to the column being edited.
Imports System.Data.SqlClient
Imports Ionic.Zip

Partial Public Class FormOperation
    Inherits Form

    ''' <summary>
    ''' Errors are gathered in error_detected, and any non-empty result aborts before any file is
    ''' touched. The flags below let each kind of message appear once per run, but every failing
    ''' cell is still painted yellow.
    ''' </summary>
    Private Sub PDMgenerate(Encrypted As Boolean)
        timer_tick()
        Dim error_detected As String = ""
        Dim pdm As SortedDictionary(Of String, recordPDM) = New SortedDictionary(Of String, recordPDM)()
        Dim rp As recordPDM

        Dim bnotvalid As Boolean = False
        Dim baotvalid As Boolean = False
        Dim atotvalid As Boolean = False
        Dim badabank As Boolean = False
        Dim rrotvalid As Boolean = False
        Dim nicnotvalid As Boolean = False
        Dim olicnotvalid As Boolean = False
        Dim opdnotvalid As Boolean = False


        ' A grid holding a single row is treated as blank; the loop below also skips the new-entry
        ' row, so that one row would produce nothing.
        If DataGridViewPDM.Rows.Count = 1 Then
            log = "OP-0020 : Blank form." : logUAL()
            error_detected = error_detected + vbNewLine + log
            MsgBox(error_detected)
            Exit Sub
        Else
            If String.IsNullOrEmpty(TextBoxPDMrrp.Text.Trim()) Then
                log = "OP-0122 : Invalid Payer Reference." : logUAL()
                error_detected = error_detected + vbNewLine + log
                TextBoxPDMrrp.BackColor = Color.Yellow
            Else
                TextBoxPDMrrp.BackColor = Color.White
            End If

            For Each row As DataGridViewRow In DataGridViewPDM.Rows
                If row.IsNewRow Then Continue For
                ' Clears yellow left from an earlier run and turns DBNull into "", so the Trim
                ' calls and the string fields of recordPDM below get a string.
                For Each c In row.Cells
                    c.Style.BackColor = Color.White
                    If c.Value Is DBNull.Value Then
                        c.Value = ""
                    End If
                Next

                If String.IsNullOrEmpty(Trim(row.Cells("bn").Value)) Then
                    If Not bnotvalid Then
                        log = "OP-0021 : Invalid Beneficiary Name." : logUAL() : bnotvalid = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("bn").Style.BackColor = Color.Yellow
                End If
                If String.IsNullOrEmpty(Trim(row.Cells("ba").Value)) Then
                    If Not baotvalid Then
                        log = "OP-0022 : Invalid Beneficiary Account." : logUAL() : baotvalid = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("ba").Style.BackColor = Color.Yellow
                End If
                ' VB's Or evaluates both sides; an empty value already fails IsNumeric, so the
                ' empty test only repeats that case.
                If String.IsNullOrEmpty(Trim(row.Cells("amount").Value)) Or Not IsNumeric(row.Cells("amount").Value) Then
                    If Not atotvalid Then
                        log = "OP-0023 : Invalid Amount." : logUAL() : atotvalid = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("amount").Style.BackColor = Color.Yellow
                End If
                ' Accepted range is above 0 up to 1,000,000 inclusive. The message shares
                ' atotvalid with OP-0023, so if one row is "abc" and a later one is 2000000, only
                ' OP-0023 is listed, though both cells turn yellow.
                If IsNumeric(row.Cells("amount").Value) Then
                    If CDbl(row.Cells("amount").Value) <= 0 Or CDbl(row.Cells("amount").Value) > 1000000 Then
                        If Not atotvalid Then
                            log = "OP-0023A : Maximum amount per row is MYR 1,000,000.00." : logUAL() : atotvalid = True
                            error_detected = error_detected + vbNewLine + log
                        End If
                        row.Cells("amount").Style.BackColor = Color.Yellow
                    End If
                End If

                If String.IsNullOrEmpty(Trim(row.Cells("rbi").Value)) Then
                    If Not badabank Then
                        log = "OP-0024 : Invalid Receiving Bank ID." : logUAL() : badabank = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("rbi").Style.BackColor = Color.Yellow
                Else
                    ' The bank must equal one of the values (not keys) of options_rbi exactly; the
                    ' loop does not stop early, it only sets the flag.
                    Dim checkIfExists As Boolean = False
                    For Each key In options_rbi.Keys
                        If row.Cells("rbi").Value = options_rbi(key) Then
                            checkIfExists = True
                        End If
                    Next
                    If checkIfExists = False Then
                        If Not badabank Then
                            log = "OP-0024 : Invalid Receiving Bank ID." : logUAL() : badabank = True
                            error_detected = error_detected + vbNewLine + log
                        End If
                        row.Cells("rbi").Style.BackColor = Color.Yellow
                    End If
                End If
                If String.IsNullOrEmpty(Trim(row.Cells("pd").Value)) Then
                    If Not opdnotvalid Then
                        log = "OP-0025 : Invalid Recipient Other Payment Details." : logUAL() : opdnotvalid = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("pd").Style.BackColor = Color.Yellow
                End If
                If String.IsNullOrEmpty(Trim(row.Cells("rr").Value)) Then
                    If Not rrotvalid Then
                        log = "OP-0026 : Invalid Recipient Reference." : logUAL() : rrotvalid = True
                        error_detected = error_detected + vbNewLine + log
                    End If
                    row.Cells("rr").Style.BackColor = Color.Yellow
                End If

                ' A blank new IC is allowed. Dashes are removed in the grid cell itself before the
                ' length test, so "801231-05-1212" is stored back as "801231051212" (12
                ' characters) and passes.
                If Not String.IsNullOrEmpty(row.Cells("nic").Value) Then
                    row.Cells("nic").Value = row.Cells("nic").Value.ToString.Replace("-", "")
                    If Not row.Cells("nic").Value.ToString.Length = 12 Then
                        If Not nicnotvalid Then
                            log = "OP-0027 : Invalid New IC length (Correct Format should be 801231051212)." : logUAL() : nicnotvalid = True
                            error_detected = error_detected + vbNewLine + log
                        End If
                        row.Cells("nic").Style.BackColor = Color.Yellow
                    End If
                End If

                If Not String.IsNullOrEmpty(row.Cells("oic").Value) Then
                    ' Only a lower bound is checked; the A line later pads the old IC to 8
                    ' characters but PadRight never shortens a longer value.
                    If row.Cells("oic").Value.ToString.Length < 7 Then
                        If Not olicnotvalid Then
                            log = "OP-0028 : Invalid Old IC length." : logUAL() : olicnotvalid = True
                            error_detected = error_detected + vbNewLine + log
                        End If
                        row.Cells("oic").Style.BackColor = Color.Yellow
                    End If
                End If

                ' A record is built even for a row that failed a check; such records are dropped
                ' because the method exits at the error check after the loop.
                rp = New recordPDM()

                rp.ba = row.Cells("ba").Value
                rp.bn = row.Cells("bn").Value
                If IsNumeric(row.Cells("amount").Value) Then
                    ' FormatNumber with 2 decimals also adds digit grouping from the regional
                    ' settings, e.g. 1234.5 becomes "1,234.50".
                    rp.amount = FormatNumber(row.Cells("amount").Value, 2)
                End If
                rp.rbi = row.Cells("rbi").Value
                rp.pd = row.Cells("pd").Value
                rp.rr = row.Cells("rr").Value
                rp.nic = row.Cells("nic").Value
                rp.oic = row.Cells("oic").Value
                rp.brn = row.Cells("brn").Value
                rp.pn = row.Cells("pn").Value
                ' Keys start with the bank text, so the SortedDictionary yields rows grouped by
                ' bank, which lets one H header cover a run of rows. Appending row.Index keeps two
                ' identical payees from giving a duplicate key, which would make Add throw.
                pdm.Add(row.Cells("rbi").Value & row.Cells("ba").Value & row.Cells("bn").Value & row.Index, rp)
            Next
            ' All collected messages are shown together, and nothing is written.
            If Not String.IsNullOrEmpty(error_detected) Then
                MsgBox(error_detected)
                Exit Sub
            Else
                If MsgBox("Please ensure Beneficiary Account No. & ID no. are accurate." &
                          vbNewLine & "Confirm to generate GIRO File?", MsgBoxStyle.YesNo, "Generate GIRO File") = MsgBoxResult.No Then
                    Exit Sub
                End If

                enc_special = current_special
                PDMsavefile()
                enc_special = current_special
                ' One timestamp feeds the dialog file name, the H header date and time and the
                ' record file name, so all of them agree.
                Dim stampnow As DateTime = Now
                Dim datenow As String = stampnow.ToString("yyyyMMdd")
                Dim timenow As String = stampnow.ToString("HHmmss")

                If Encrypted = True Then
                    SaveFileDialogDormeria.FileName = "GIRO-" & datenow & timenow & "-" & TextBoxPDMtitle.Text & ".mzh"
                    SaveFileDialogDormeria.Filter = "Dormeria Paysett (*.mzh) | *.mzh"
                Else
                    SaveFileDialogDormeria.FileName = "GIRO-" & datenow & timenow & "-" & TextBoxPDMtitle.Text & ".text"
                    SaveFileDialogDormeria.Filter = "Dormeria Non-encrypted Paysett (*.text) | *.text"
                End If

                Dim pdmText As String = ""

                Dim rbi() As String
                Dim rbi_code As String = ""
                Dim rbi_code_prev As String = ""
                Dim rbi_code_to_write As String = ""
                Dim file_to_write As String = ""
                ' record_file is the undated draft name for this value date; record_file_new adds
                ' the generation stamp and replaces it on disk below.
                Dim record_file As String = current_special & DateTimePickerPDMvaluedate.Text & "-" & current_username & ".dat"
                Dim record_file_new As String = current_special & DateTimePickerPDMvaluedate.Text & "_" & stampnow.ToString("yyyyMMddHHmmss") & "-" & current_username & ".dat"
                ' Option "1" asks for a path through the dialog and a second confirmation. Any
                ' other option builds the name from record_file_new, with .dat changed to .mzh,
                ' every "Yes" removed and the user name replaced by the title; this name ends in
                ' .mzh even when Encrypted is False.
                If folderoption_1 = "1" Then
                    If SaveFileDialogDormeria.ShowDialog() = DialogResult.OK Then
                        If MsgBox("Confirm to save the GIRO File as " & SaveFileDialogDormeria.FileName & "?", MsgBoxStyle.YesNo, "Generate GIRO File") = MsgBoxResult.No Then
                            Exit Sub
                        End If
                        file_to_write = SaveFileDialogDormeria.FileName
                    Else
                        Exit Sub
                    End If
                Else
                    ' If the folder is missing, file_to_write stays empty, so nothing is written;
                    ' only option "2" then reports OP-0029.
                    If IO.Directory.Exists(folderoption_1_path) Then
                        file_to_write = folderoption_1_path & "\" & "GIRO-" & record_file_new.Replace(".dat", ".mzh").Replace("Yes", "").Replace(current_username, TextBoxPDMtitle.Text)
                    End If
                End If


                If Not String.IsNullOrEmpty(file_to_write) Then

                    ' The year folder is the first four characters of the picker text, so its
                    ' format must begin with the year. File.Delete does nothing when the file is
                    ' absent.
                    IO.File.Delete(root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & record_file)
                    ' The header entries stay fixed for the whole file, while the row entries
                    ' start empty and are overwritten on each pass. Every record written through
                    ' fw.WriteRecord therefore carries both the header and one row.
                    Dim hashtable As Dictionary(Of String, String) = New Dictionary(Of String, String)
                    Dim datalist As List(Of String) = New List(Of String)
                    Dim recordstr As String = record_file_new
                    lastamendusername = current_username : lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
                    hashtable.Add("Filename", record_file_new)
                    hashtable.Add("Last Make Username", lastmakeusername)
                    hashtable.Add("Last Amend Username", current_username)
                    hashtable.Add("Last Make Date", lastmakedate)
                    hashtable.Add("Last Amend Date", lastamenddate)
                    hashtable.Add("Total RM", TextBoxPDMtotal.Text)
                    hashtable.Add("Value Date", DateTimePickerPDMvaluedate.Text)
                    hashtable.Add("Debit Account", TextBoxPDMdebitaccount.Text)
                    hashtable.Add("title", TextBoxPDMtitle.Text)
                    hashtable.Add("Recipient Reference for Payer", TextBoxPDMrrp.Text)
                    hashtable.Add("Other Payment Details for Payer", TextBoxPDMopd.Text)
                    hashtable.Add("Account Name", TextBoxPDMaccountname.Text)
                    hashtable.Add("Line", "")
                    hashtable.Add("Beneficiary Name", "")
                    hashtable.Add("Beneficiary Account", "")
                    hashtable.Add("Amount", "")
                    hashtable.Add("Receiving Bank ID", "")
                    hashtable.Add("Recipient Other Payment Details", "")
                    hashtable.Add("Recipient Reference", "")
                    hashtable.Add("New IC", "")
                    hashtable.Add("Old IC", "")
                    hashtable.Add("Business Reg No", "")
                    hashtable.Add("Passport No", "")

                    ' F line: payer reference and payer details, each padded to 20 characters;
                    ' longer text is not cut.
                    pdmText = pdmText + "F" & ";" & TextBoxPDMrrp.Text.PadRight(20, " ") & ";" & TextBoxPDMopd.Text.PadRight(20, " ") & ";"
                    pdmText = pdmText + vbCrLf
                    ' linenum starts at 1 and ends one past the row count, hence linenum - 1 in
                    ' the trailer.
                    Dim linenum As Integer = 1
                    For Each key In pdm.Keys

                        hashtable("Line") = linenum.ToString()
                        hashtable("Beneficiary Name") = pdm(key).bn
                        hashtable("Beneficiary Account") = pdm(key).ba
                        hashtable("Amount") = pdm(key).amount
                        hashtable("Receiving Bank ID") = pdm(key).rbi
                        hashtable("Recipient Other Payment Details") = pdm(key).pd
                        hashtable("Recipient Reference") = pdm(key).rr
                        hashtable("New IC") = pdm(key).nic
                        hashtable("Old IC") = pdm(key).oic
                        hashtable("Business Reg No") = pdm(key).brn
                        hashtable("Passport No") = pdm(key).pn
                        datalist.Add(fw.WriteRecord(hashtable))


                        ' The bank value is split on " - " and its first part loses its last
                        ' character, e.g. "ABCD1 - Some Bank" gives "ABCD". The part before " - "
                        ' must therefore be at least one character long.
                        rbi = Split(pdm(key).rbi, " - ")
                        rbi_code = rbi(0)

                        ' In the H header the account name is cut to 16 characters.
                        If current_accountname.Length > 16 Then
                            rbi_code_to_write = "H" & ";" & DateTimePickerPDMvaluedate.Text & ";" & datenow.Substring(2) & ";" & timenow & ";" & current_clientid & ";" & current_accountname.Substring(0, 16) & ";" & current_debitaccount & ";" & rbi_code.Substring(0, rbi_code.Length - 1) & ";"
                        Else
                            rbi_code_to_write = "H" & ";" & DateTimePickerPDMvaluedate.Text & ";" & datenow.Substring(2) & ";" & timenow & ";" & current_clientid & ";" & current_accountname & ";" & current_debitaccount & ";" & rbi_code.Substring(0, rbi_code.Length - 1) & ";"
                        End If

                        ' Within one run only the bank code changes in the header, so a new H line
                        ' starts only when the code changes: codes A, A, B give H(A), T, T, H(B),
                        ' T. The appended value is the options_rbi key whose value matches; the
                        ' last match wins, and it is "" if none matches.
                        If Not rbi_code_to_write = rbi_code_prev Then
                            pdmText = pdmText + rbi_code_to_write
                            rbi_code_prev = rbi_code_to_write
                            rbi_code = ""
                            For Each key1 In options_rbi.Keys
                                If options_rbi(key1) = pdm(key).rbi Then
                                    rbi_code = key1
                                End If
                            Next
                            pdmText = pdmText + rbi_code & ";"
                            pdmText = pdmText + vbCrLf

                        End If

                        ' T line fields: fixed 22, bank code, account padded to 17, a blank field,
                        ' name padded to 16, amount left-padded to 11, fixed 10, then the ID
                        ' indicator.
                        pdmText = pdmText + "T" & ";" & "22" & ";"
                        rbi = Split(pdm(key).rbi, " - ")
                        rbi_code = rbi(0)

                        pdmText = pdmText + rbi_code.Substring(0, rbi_code.Length - 1) & ";"
                        pdmText = pdmText + pdm(key).ba.PadRight(17, " ") & "; ;"
                        pdmText = pdmText + pdm(key).bn.PadRight(16, " ") & ";"
                        pdmText = pdmText + pdm(key).amount.PadLeft(11, " ") & ";10;"
                        ' " 5" marks that at least one of the four ID fields is filled; the same
                        ' test decides below whether the ID A line is written.
                        If pdm(key).nic = "" And pdm(key).oic = "" And pdm(key).brn = "" And pdm(key).pn = "" Then
                            pdmText = pdmText + " 0;"
                        Else
                            pdmText = pdmText + " 5;"
                        End If
                        pdmText = pdmText + vbCrLf

                        ' First A line: the payer account name, cut to 80 characters.
                        If current_accountname.Length > 80 Then
                            pdmText = pdmText + "A" & ";" & current_accountname.Substring(0, 80) & ";"
                        Else
                            pdmText = pdmText + "A" & ";" & current_accountname & ";"
                        End If
                        pdmText = pdmText + vbCrLf
                        ' The payment details are padded to 20 and the recipient reference follows
                        ' with no separator, so the reference always starts at character 21.
                        pdmText = pdmText + "A" & ";" & pdm(key).pd.PadRight(20, " ") & pdm(key).rr & ";"
                        pdmText = pdmText + vbCrLf
                        If pdm(key).nic = "" And pdm(key).oic = "" And pdm(key).brn = "" And pdm(key).pn = "" Then
                        Else
                            Dim newic As String = Nothing
                            Dim oldic As String = Nothing
                            Dim busic As String = Nothing
                            Dim pasic As String = Nothing

                            Try
                                newic = pdm(key).nic
                            Catch ex As Exception
                            End Try
                            Try
                                oldic = pdm(key).oic
                            Catch ex As Exception
                            End Try
                            Try
                                busic = pdm(key).brn
                            Catch ex As Exception
                            End Try
                            Try
                                pasic = pdm(key).pn
                            Catch ex As Exception
                            End Try

                            ' Nothing values become "" so the PadRight and ToString calls below
                            ' have a string to work on.
                            If newic Is Nothing Then
                                newic = ""
                            End If
                            If oldic Is Nothing Then
                                oldic = ""
                            End If
                            If busic Is Nothing Then
                                busic = ""
                            End If
                            If pasic Is Nothing Then
                                pasic = ""
                            End If

                            ' ID line with fixed widths: new IC 12, old IC 8, business
                            ' registration 20, passport 20. For example, a new IC of
                            ' "801231051212" and nothing else gives those 12 digits followed by 48
                            ' spaces.
                            pdmText = pdmText + "A" & ";" & newic.PadRight(12, " ") & oldic.ToString.PadRight(8, " ") & busic.ToString.PadRight(20, " ") & pasic.ToString.PadRight(20, " ") & ";"
                            pdmText = pdmText + vbCrLf
                        End If

                        linenum = linenum + 1

                    Next
                    enc_special = current_special
                    ' The record file is written once, after all rows, under data\<year>\ with the
                    ' stamped name.
                    fw.WriteFile(datalist.ToArray(), root & "data\" & DateTimePickerPDMvaluedate.Text.Substring(0, 4) & "\" & record_file_new)


                    pdmText = pdmText + vbCrLf
                    pdmText = pdmText + vbCrLf
                    pdmText = pdmText + vbCrLf
                    ' Commas are stripped from the displayed total, so "1,234.50" is written as
                    ' RM(1234.50).
                    pdmText = pdmText + "Amount:     RM(" & TextBoxPDMtotal.Text.Replace(",", "") & ")"
                    pdmText = pdmText + vbCrLf
                    pdmText = pdmText + "Value Date : " & DateTimePickerPDMvaluedate.Value.ToString("dd/MM/yyyy")
                    pdmText = pdmText + vbCrLf
                    ' In VB, & binds more loosely than -, so the count is computed before it is
                    ' joined to the text.
                    pdmText = pdmText + "Number of Transactions : " & linenum - 1
                    enc_special = current_special
                    ' The old target is deleted first; the plain branch opens its StreamWriter in
                    ' append mode, so any earlier content would otherwise remain.
                    If IO.File.Exists(file_to_write) Then IO.File.Delete(file_to_write)
                    If Encrypted Then
                        ' Both branches write the payer account name first and then the assembled
                        ' body.
                        fw.InsertText(file_to_write, current_accountname)
                        fw.InsertText(file_to_write, pdmText)
                    Else
                        Dim writer As New System.IO.StreamWriter(file_to_write, True)
                        writer.WriteLine(current_accountname)
                        writer.WriteLine(pdmText)
                        writer.Close()
                    End If
                    ' logUAL and logMD run while log holds the OP-0032 text and logstatus is
                    ' "Generated"; log is then reassigned to OP-0033 before removeMD runs.
                    log = "OP-0032 : File converted successfully and saved as " & file_to_write : logstatus = "Generated"
                    MsgBox(log)
                    logUAL()
                    logMD()
                    log = "OP-0033 : Created a GIRO File(" & current_special & DateTimePickerPDMvaluedate.Text & "-" & current_username & ")"
                    removeMD()
                    ' The draft is reloaded, the view returns to the first tab with the first grid
                    ' cell selected, and enc_special is cleared once the file work is finished.
                    PDMloadfile()
                    TabControl1.SelectedIndex = 0
                    DataGridViewPDM.Rows(0).Cells(0).Selected = True
                    enc_special = ""


                    GC.Collect()
                ElseIf folderoption_1 = "2" Then
                    log = "OP-0029 : Invalid path."
                    MsgBox(log)
                    logUAL()
                    enc_special = ""
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the plain .text output.
    ''' </summary>
    Private Sub ButtonPDMgenerateNE_Click(sender As Object, e As EventArgs) Handles ButtonPDMgenerateNE.Click
        PDMgenerate(False)
    End Sub

    ''' <summary>
    ''' Writes the encrypted .mzh output.
    ''' </summary>
    Private Sub ButtonPDMgenerate_Click(sender As Object, e As EventArgs) Handles ButtonPDMgenerate.Click
        PDMgenerate(True)
    End Sub

    Private Sub DataGridViewPDM_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDM.CellValueChanged

    End Sub

    Private Sub DataGridViewPDM_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewPDM.DataError
        ' Handling DataError keeps the grid from showing its default error dialog when a cell
        ' value cannot be converted.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' The grid can reuse one editing control for several cells, so every filter is removed first
    ''' and then only the handlers for the current column are added; this stops handlers from piling
    ''' up. RemoveHandler for a handler that is not attached does nothing, and the DirectCast to
    ''' ComboBox throws for a text box, which is why each removal sits in its own Try.
    ''' </summary>
    Private Sub DataGridViewPDM_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridViewPDM.EditingControlShowing
        If DataGridViewPDM.CurrentCell.ColumnIndex = 0 Then
            Exit Sub
        End If
        Try
            RemoveHandler e.Control.KeyPress, AddressOf CheckAmount
        Catch ex As Exception
        End Try
        Try
            Dim combo As ComboBox = DirectCast(e.Control, ComboBox)
            RemoveHandler combo.SelectedIndexChanged, AddressOf FavouriteComboSelectionChanged
        Catch ex As Exception
        End Try
        Try
            Dim combo As ComboBox = DirectCast(e.Control, ComboBox)
            RemoveHandler combo.SelectedIndexChanged, AddressOf JFavouriteComboSelectionChanged
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, AddressOf CheckKey
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, AddressOf CheckStrictKey
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, AddressOf CheckNIC
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, AddressOf CheckStrictDigit
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyUp, AddressOf CheckReplace
        Catch ex As Exception
        End Try

        ' Column 2 is a combo box; column 5 gets the amount filter, 9 the NIC filter, and 4 and 10
        ' the strict filter. Every other column gets CheckKey, and each text column also gets
        ' CheckReplace on key release.
        If DataGridViewPDM.CurrentCell.ColumnIndex = 2 Then
            Dim combo As ComboBox = DirectCast(e.Control, ComboBox)
            AddHandler combo.SelectedIndexChanged, AddressOf FavouriteComboSelectionChanged
        ElseIf DataGridViewPDM.CurrentCell.ColumnIndex = 5 Then
            AddHandler e.Control.KeyPress, AddressOf CheckAmount
            AddHandler e.Control.KeyUp, AddressOf CheckReplace
        ElseIf DataGridViewPDM.CurrentCell.ColumnIndex = 9 Then
            AddHandler e.Control.KeyPress, AddressOf CheckNIC
            AddHandler e.Control.KeyUp, AddressOf CheckReplace
        ElseIf DataGridViewPDM.CurrentCell.ColumnIndex = 4 Or DataGridViewPDM.CurrentCell.ColumnIndex = 10 Then
            AddHandler e.Control.KeyPress, AddressOf CheckStrictKey
            AddHandler e.Control.KeyUp, AddressOf CheckReplace
        Else
            AddHandler e.Control.KeyPress, AddressOf CheckKey
            AddHandler e.Control.KeyUp, AddressOf CheckReplace
        End If

    End Sub

    ''' <summary>
    ''' After each key release, text containing characters that hasWildCharacters reports is passed
    ''' to replaceWildCharacters. A sender that is not a TextBox throws at the DirectCast and is
    ''' ignored.
    ''' </summary>
    Public Sub CheckReplace(ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            Dim a As TextBox = DirectCast(sender, TextBox)
            If hasWildCharacters(a.Text, False) Then
                replaceWildCharacters(a)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Setting Handled drops the key. Among printable ASCII characters, this list leaves only
    ''' digits and the period, so an amount can be typed only as digits with a decimal point.
    ''' </summary>
    Public Sub CheckAmount(sender As Object, e As KeyPressEventArgs)
        Dim invalidChars As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-"
        If invalidChars.Contains(e.KeyChar.ToString()) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Letters, digits, space and characters such as - . / ' @ _ + pass this list; a key is dropped
    ''' if it is listed or if hasWildCharacters reports it.
    ''' </summary>
    Public Sub CheckKey(sender As Object, e As KeyPressEventArgs)
        Dim invalidChars As String = "?{}!""%&*<>#$~|¥[]()=:\~`,;^"
        If invalidChars.Contains(e.KeyChar.ToString()) Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Uses the same list as CheckKey but skips the hasWildCharacters test, so only the listed
    ''' characters are dropped.
    ''' </summary>
    Public Sub CheckKeyRef(sender As Object, e As KeyPressEventArgs)
        Dim invalidChars As String = "?{}!""%&*<>#$~|¥[]()=:\~`,;^"
        If invalidChars.Contains(e.KeyChar.ToString()) Then
            e.Handled = True
        End If
    End Sub


End Class
