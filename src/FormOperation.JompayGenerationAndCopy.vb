' Builds, imports and previews pipe-delimited bill-payment files from the DataGridViewJDM grid and
' the header text boxes around it. JDMgenerate validates every grid row and collects the rows in a
' SortedDictionary. After confirmation it writes a per-line metadata file under root\datajom and
' an F/H/T/C record file, either through fw.InsertText or a plain StreamWriter.
' ButtonJDMcopy_Click reads such a file back into the grid, and ButtonJFVBrowse_Click renders it
' as HTML in WebBrowserJFV. The file reads and writes are made while enc_special holds
' current_special, and it is set back to an empty string afterwards.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports System.Runtime.InteropServices

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

#Region "JDM"
#Region "JDM-exportfile"

    ''' <summary>
    ''' Encrypted only chooses between the .mzh output written through fw.InsertText and a .text
    ''' output written with StreamWriter. Every other step is shared. Any validation message ends
    ''' the method before a file is touched.
    ''' </summary>
    Private Sub JDMgenerate(Encrypted As Boolean)
        timer_tick()
        ' Gathers every validation message, each one prefixed with a newline. A non-empty value
        ' after the row loop aborts generation.
        Dim alert_message = ""
        Dim dict = New SortedDictionary(Of String, recordJDM)
        Dim rt As recordJDM

        ' One flag per check, so a message is added once even when many rows fail it. Every
        ' failing cell is still highlighted.
        Dim alert_jbc As Boolean = False
        Dim alert_jbn As Boolean = False
        Dim alert_loginid As Boolean = False
        Dim alert_remark As Boolean = False
        Dim alert_title As Boolean = False
        Dim alert_amount As Boolean = False
        Dim alert_rrn As Boolean = False
        Dim alert_arn As Boolean = False
        ' Matches any character other than letters, digits, space and ' / + @ . _ -. A single
        ' match makes Ref-1 or Ref-2 invalid. Example: 'INV#12' matches on '#', while 'INV-12/A'
        ' has no match.
        Dim renlenex_blacklist = "[^a-zA-Z0-9 '/+@._-]"

        ' The grid always keeps its new-row placeholder, so a count of 1 means there are no data
        ' rows.
        If DataGridViewJDM.Rows.Count = 1 Then
            log = "OP-0020 : Blank form."
            logUAL()
            alert_message += vbNewLine & log
        End If

        If String.IsNullOrEmpty(TextBoxJDMrrp.Text.Trim) Then
            log = "OP-0122 : Invalid Payer Reference."
            logUAL()
            alert_message += vbNewLine & log
            TextBoxJDMrrp.BackColor = System.Drawing.Color.Yellow
        Else
            TextBoxJDMrrp.BackColor = System.Drawing.Color.White
        End If

        For Each row As DataGridViewRow In DataGridViewJDM.Rows
            ' The placeholder row is skipped completely, so it is neither validated nor added to
            ' dict.
            If row.IsNewRow Then
                Continue For
            Else
                ' Biller name and Ref-2 are optional. Nothing is replaced with an empty string so
                ' that the regex and the dictionary key below get strings.
                If row.Cells("jbn").Value Is Nothing Then
                    row.Cells("jbn").Value = ""
                End If

                If row.Cells("jarn").Value Is Nothing Then
                    row.Cells("jarn").Value = ""
                End If

                ' Clears highlighting left from an earlier attempt and turns DBNull into an empty
                ' string before the checks run.
                For Each Cell As Object In row.Cells
                    Cell.Style.BackColor = Color.White
                    If Cell.Value Is DBNull.Value Then Cell.Value = ""
                Next
            End If

            ' An empty Biller Code and one that fails Mod10 produce the same message. Mod10 is
            ' only called for non-empty values.
            If String.IsNullOrEmpty(Trim(row.Cells("jbc").Value)) Then
                If alert_jbc = False Then
                    log = "OP-0021 : Invalid Biller Code."
                    logUAL()
                    alert_jbc = True
                    alert_message += vbNewLine & log
                End If
                row.Cells("jbc").Style.BackColor = Color.Yellow
            Else
                If Mod10(Trim(row.Cells("jbc").Value)) = False Then
                    If alert_jbc = False Then
                        log = "OP-0021 : Invalid Biller Code."
                        logUAL()
                        alert_jbc = True
                        alert_message += vbNewLine & log
                    End If
                    row.Cells("jbc").Style.BackColor = Color.Yellow
                End If
            End If


            ' Empty or non-numeric amounts fail here. The range check below runs only for numeric
            ' values, so CDbl is never given text.
            If String.IsNullOrEmpty(Trim(row.Cells("jamount").Value)) Or IsNumeric(row.Cells("jamount").Value) = False Then
                If alert_amount = False Then
                    log = "OP-0023 : Invalid Amount."
                    logUAL()
                    alert_amount = True
                    alert_message += vbNewLine & log
                End If
                row.Cells("jamount").Style.BackColor = Color.Yellow
            End If


            If IsNumeric(row.Cells("jamount").Value) Then
                ' The valid range is above 0 up to and including 1000000. For example, 1000000
                ' passes, while 0 and 1000000.01 fail.
                If CDbl(row.Cells("jamount").Value) <= 0 Or CDbl(row.Cells("jamount").Value) > 1000000 Then
                    If alert_amount = False Then
                        log = "OP-0023 : Invalid Amount."
                        logUAL()
                        alert_amount = True
                        alert_message += vbNewLine & log
                    End If
                    row.Cells("jamount").Style.BackColor = Color.Yellow
                End If
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("jrrn").Value)) Then
                If alert_rrn = False Then
                    log = "OP-0025 : Invalid Ref-1"
                    logUAL()
                    alert_rrn = True
                    alert_message += vbNewLine & log
                End If
                row.Cells("jrrn").Style.BackColor = Color.Yellow

            Else
                ' Unlike the flagged checks, this message is added once for each failing row.
                If (Regex.IsMatch(Trim(row.Cells("jrrn").Value), renlenex_blacklist)) Then
                    log = "OP-0025 : Ref-1 has prohibited characters."
                    alert_message += vbNewLine & log
                    logUAL()
                    row.Cells("jrrn").Style.BackColor = Color.Yellow
                End If
            End If

            ' Ref-2 is only checked for characters, so an empty Ref-2 passes.
            If (Regex.IsMatch(Trim(row.Cells("jarn").Value), renlenex_blacklist)) Then
                log = "OP-0025 : Ref-2 has prohibited characters."
                alert_message += vbNewLine & log
                logUAL()
                row.Cells("jarn").Style.BackColor = Color.Yellow
            End If


            ' A record is built for every row, failing ones included. The dictionary is only used
            ' when no message was raised.
            rt = New recordJDM

            rt.bc = row.Cells("jbc").Value
            rt.bn = row.Cells("jbn").Value
            If IsNumeric(row.Cells("jamount").Value) Then
                ' Stores the amount as text with two decimals and no grouping, so no comma lands
                ' inside the pipe-delimited T record. Example: 1234.5 becomes 1234.50, not
                ' 1,234.50.
                rt.amount = FormatNumber(row.Cells("jamount").Value, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            rt.rrn = row.Cells("jrrn").Value
            rt.arn = row.Cells("jarn").Value

            ' The key is biller code, biller name, Ref-1 and row index joined together. The index
            ' keeps identical rows apart. For example, rows 0 and 1 with code 12345 and Ref-1 ABC
            ' give 12345ABC0 and 12345ABC1. Output lines follow the sorted key string, not the
            ' grid order.
            dict.Add(row.Cells("jbc").Value & row.Cells("jbn").Value & row.Cells("jrrn").Value & row.Index, rt)

        Next

        If Not String.IsNullOrEmpty(alert_message) Then
            MsgBox(alert_message)
            Exit Sub
        Else
            Dim res = MsgBox("Please ensure Biller Code & Ref-1 are accurate." & vbCrLf & "Confirm to generate JomPAY File?", MsgBoxStyle.YesNo, "Generate JomPAY File")
            If res = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        enc_special = current_special
        JDMsavefile()
        enc_special = current_special

        ' Date and time stamps for the suggested name JomPAY-<yyyyMMdd><HHmmss>-<title>. The
        ' extension follows Encrypted.
        Dim m = Now.ToString("yyyyMMdd")
        Dim n = Now.ToString("HHmmss")

        If Encrypted Then
            SaveFileDialogDormeria.FileName = "JomPAY-" & m & n & "-" & TextBoxJDMtitle.Text & ".mzh"
            SaveFileDialogDormeria.Filter = "Dormeria Paysett (*.mzh) | *.mzh"

        Else
            SaveFileDialogDormeria.FileName = "JomPAY-" & m & n & "-" & TextBoxJDMtitle.Text & ".text"
            SaveFileDialogDormeria.Filter = "Dormeria Non-encrypted Paysett (*.text) | *.text"
        End If

        Dim Dormeria_content As String = ""
        Dim DormeriaTotal As Double = 0
        ' The original name has no timestamp and is deleted from the datajom folder below. The new
        ' name adds a '_' plus a yyyyMMddHHmmss stamp, so each generation writes a separate
        ' metadata file.
        Dim remoteoriginalfilename = current_special & DateTimePickerJDMvaluedate.Text & "-" & current_username & ".dat"
        Dim remotefilename = current_special & DateTimePickerJDMvaluedate.Text & "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & "-" & current_username & ".dat"
        Dim fn As String
        ' Option "1" asks the user for a path and a second confirmation. Any other value writes
        ' straight into folderoptionjompay_1_path when that folder exists.
        If folderoptionjompay_1 = "1" Then
            If SaveFileDialogDormeria.ShowDialog = DialogResult.OK Then
                If MsgBox("Confirm to save the JomPAY File as " & SaveFileDialogDormeria.FileName & "?", MsgBoxStyle.YesNo, "Generate JomPAY File") = MsgBoxResult.No Then
                    Exit Sub
                End If
                fn = SaveFileDialogDormeria.FileName
            Else
                Exit Sub
            End If
        Else
            If Directory.Exists(folderoptionjompay_1_path) Then
                ' Reuses remotefilename, swaps .dat for .mzh, removes every 'Yes' and replaces the
                ' username with the title. This branch always uses .mzh, whatever Encrypted is.
                fn = folderoptionjompay_1_path & "\" & "JomPAY" & "-" & remotefilename.Replace(".dat", ".mzh").Replace("Yes", "").Replace(current_username, TextBoxJDMtitle.Text)
            End If
        End If

        ' fn is still empty when no path was set in the branch above. Then nothing is written, and
        ' only option "2" reports OP-0029.
        If String.IsNullOrEmpty(fn) = False Then

            ' The first four characters of the value-date text name the subfolder. File.Delete
            ' ignores a missing file but throws when that subfolder does not exist.
            IO.File.Delete(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & remoteoriginalfilename)

            ' The header keys are filled once. The six per-line keys are overwritten for each
            ' record, so every fw.WriteRecord call gets the full header plus one line, and
            ' metalist gets one entry per record.
            Dim metadata = New Dictionary(Of String, String)
            Dim metalist = New List(Of String)
            Dim metafilename = remotefilename


            lastamendusername = current_username
            lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
            metadata.Add("Filename", remotefilename)
            metadata.Add("Last Make Username", lastmakeusername)
            metadata.Add("Last Amend Username", current_username)
            metadata.Add("Last Make Date", lastmakedate)
            metadata.Add("Last Amend Date", lastamenddate)
            metadata.Add("Total RM", TextBoxJDMtotal.Text)
            metadata.Add("Value Date", DateTimePickerJDMvaluedate.Text)
            metadata.Add("Debit Account", TextBoxJDMdebitaccount.Text)
            metadata.Add("title", TextBoxJDMtitle.Text)
            metadata.Add("Recipient Reference for Payer", TextBoxJDMrrp.Text)
            metadata.Add("Other Payment Details for Payer", TextBoxJDMopd.Text)
            metadata.Add("Account Name", TextBoxJDMaccountname.Text)
            metadata.Add("Line", "")
            metadata.Add("Biller Code", "")
            metadata.Add("Biller Code Name", "")
            metadata.Add("Amount", "")
            metadata.Add("Recipient Reference No", "")
            metadata.Add("Additional Reference No", "")

            ' Output layout: one F line with the payer reference and other details, one H header,
            ' one T per record, then one C line with the count and total. The copy and view
            ' handlers split on '|' and dispatch on the first field.
            Dormeria_content &= "F|" & TextBoxJDMrrp.Text & "|" & TextBoxJDMopd.Text & "|"
            Dormeria_content &= vbNewLine
            ' Field 2 is the value date and field 6 is current_debitaccount. ButtonJFVBrowse_Click
            ' reads exactly these positions.
            Dormeria_content &= "H|" & DateTime.Now.ToString("yyMMddHHmmss") & "|" & DateTimePickerJDMvaluedate.Text & "|MCBM2610|1|" & current_clientid & "|" & current_debitaccount & "|" & current_accountname & "|2|C|EN|"
            Dormeria_content &= vbNewLine

            Dim current_line = 1
            For Each item In dict.Keys
                metadata("Line") = current_line.ToString
                metadata("Biller Code") = dict(item).bc
                metadata("Biller Code Name") = dict(item).bn
                metadata("Amount") = dict(item).amount
                metadata("Recipient Reference No") = dict(item).rrn
                metadata("Additional Reference No") = dict(item).arn
                metalist.Add(fw.WriteRecord(metadata))

                ' T fields are 1 biller code, 2 Ref-1, 3 Ref-2, 4 currency and 5 amount. The copy
                ' and view handlers read indexes 1, 2, 3 and 5.
                Dormeria_content &= "T|"
                Dormeria_content &= dict(item).bc & "|"
                Dormeria_content &= dict(item).rrn & "|"
                Dormeria_content &= dict(item).arn & "|"
                Dormeria_content &= "MYR|"
                Dormeria_content &= dict(item).amount & "|"
                Dormeria_content &= dict(item).rc & "|"
                Dormeria_content &= "|"
                Dormeria_content &= vbNewLine

                current_line += 1

                ' The amount text is converted to Double for the running total. If the conversion
                ' fails, that line adds nothing and the loop continues.
                Try
                    DormeriaTotal += dict(item).amount
                Catch ex As Exception

                End Try
            Next
            enc_special = current_special
            fw.WriteFile(metalist.ToArray, root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & remotefilename)
            ' current_line ends one past the last record, so current_line - 1 is the record count.
            ' Example: three records leave it at 4 and write C|3|<total>|.
            Dormeria_content &= "C|"
            Dormeria_content &= CStr(current_line - 1) & "|"
            Dormeria_content &= FormatNumber(DormeriaTotal, 2, TriState.UseDefault, TriState.UseDefault, TriState.False) & "|"
            Dormeria_content &= vbNewLine

            enc_special = current_special

            ' The old file is deleted first because the StreamWriter below opens in append mode.
            ' Without the delete, a re-save would add to the old content.
            If IO.File.Exists(fn) Then
                IO.File.Delete(fn)
            End If
            ' Both branches write the account name first and the record text second. The readers
            ' compare content(0) with current_accountname and parse content(1).
            If Encrypted Then
                fw.InsertText(fn, current_accountname)
                fw.InsertText(fn, Dormeria_content)
            Else
                Dim sw As StreamWriter = New StreamWriter(fn, True)
                sw.WriteLine(current_accountname)
                sw.WriteLine(Dormeria_content)
                sw.Close()
            End If

            ' logUAL and logMDJOM run while log holds the OP-0032 text. It is changed to OP-0033
            ' before removeMDJOM and JDMloadfile run.
            log = "OP-0032 : File converted successfully and saved as " & fn
            logstatus = "Generated"
            MsgBox(log)
            logUAL()
            logMDJOM()
            log = "OP-0033 : Created a JomPAY File(" & current_special & DateTimePickerJDMvaluedate.Text & "-" & current_username & ")"
            removeMDJOM()
            JDMloadfile()

            ' Setting index 0 does not trigger the JDMgrid2form call in
            ' TabControl2_SelectedIndexChanged, which only runs for index 1.
            TabControl2.SelectedIndex = 0
            DataGridViewJDM.Rows(0).Cells(0).Selected = True

            enc_special = ""
            GC.Collect()
        ElseIf folderoptionjompay_1 = "2" Then
            log = "OP-0029 : Invalid path."
            MsgBox(log)
            logUAL()
            enc_special = ""
        End If

    End Sub

    ''' <summary>
    ''' Writes the same records as a .text file through StreamWriter.
    ''' </summary>
    Private Sub ButtonJDMgenerateNE_Click(sender As Object, e As EventArgs) Handles ButtonJDMgenerateNE.Click
        JDMgenerate(False)

    End Sub


    ''' <summary>
    ''' Writes the records as a .mzh file through fw.InsertText.
    ''' </summary>
    Private Sub ButtonJDMgenerate_Click(sender As Object, e As EventArgs) Handles ButtonJDMgenerate.Click
        JDMgenerate(True)

    End Sub
#End Region

#Region "JDM-importfile"
    ''' <summary>
    ''' Appends the T records of a chosen .mzh file to the grid and fills the payer fields from its
    ''' F line. Files with other extensions are read but not parsed. The grid is saved and shown in
    ''' both cases.
    ''' </summary>
    Private Sub ButtonJDMcopy_Click(sender As Object, e As EventArgs) Handles ButtonJDMcopy.Click
        ' String.Replace is case-sensitive, so the folder changes only when the path contains
        ' exactly "mgct.EXE".
        OpenFileDialogPFV.InitialDirectory = System.Reflection.Assembly.GetExecutingAssembly.Location.Replace("mgct.EXE", "data")
        If OpenFileDialogPFV.ShowDialog = DialogResult.OK Then
            enc_special = current_special
            Dim content = fr.ReadFile(OpenFileDialogPFV.FileName)
            If OpenFileDialogPFV.FileName.EndsWith(".mzh") Then
                Try
                    Dim line = 0
                    ' When current_special is empty and the file's first part is empty, copying is
                    ' refused.
                    If current_special = "" And content(0) = "" Then
                        MsgBox("You are not allowed to copy record created by authorized personnel.")
                        Exit Sub
                    End If
                    Dim lines = Split(content(1), vbNewLine)
                    ' The only format check is whether "C|" appears somewhere in the record text.
                    If content(1).Contains("C|") = False Then
                        log = "OP-0121 : Invalid file format."
                        logUAL()
                        MsgBox(log)
                        Exit Sub
                    End If

                    If content(0) <> current_accountname Then
                        log = "OP-0120: Invalid payer account."
                        logUAL()
                        MsgBox(log)
                        Exit Sub
                    End If

                    For Each item In lines
                        Dim val2 = Split(item, "|")

                        If val2(0) = "T" Then
                            line = 0
                            ' Rows.Add inserts above the new-row placeholder, so the added row
                            ' sits at Count - 2. Example: two data rows plus the placeholder give
                            ' Count 3. After Add, Count is 4 and the new row is index 2.
                            DataGridViewJDM.Rows.Add()
                            DataGridViewJDM.Rows(DataGridViewJDM.Rows.Count - 2).Cells("jbc").Value = val2(1)
                            DataGridViewJDM.Rows(DataGridViewJDM.Rows.Count - 2).Cells("jrrn").Value = val2(2)
                            DataGridViewJDM.Rows(DataGridViewJDM.Rows.Count - 2).Cells("jarn").Value = val2(3)
                            ' The file holds no biller name, so jbn stays empty for imported rows.
                            DataGridViewJDM.Rows(DataGridViewJDM.Rows.Count - 2).Cells("jamount").Value = val2(5)
                        ElseIf val2(0) = "F" Then

                            TextBoxJDMrrp.Text = val2(1)
                            TextBoxJDMopd.Text = val2(2)
                        End If
                    Next

                Catch ex As Exception
                    ' Any failure, such as a T line with fewer than six fields, ends up here with
                    ' a generic message. Rows added before the failure stay in the grid.
                    MsgBox("You are not authorised to view the file.")

                End Try


            End If
            ' enc_special is cleared before JDMsavefile here, while JDMgenerate sets it before
            ' that call.
            enc_special = ""
            JDMsavefile()
            TabControl2.SelectedIndex = 0
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Builds an HTML page for a chosen .mzh file, with a summary table from the H, F and C lines
    ''' and one row per T line. If the dialog is cancelled, only the unclosed opening markup is
    ''' written, so the browser shows an empty page.
    ''' </summary>
    Private Sub ButtonJFVBrowse_Click(sender As Object, e As EventArgs) Handles ButtonJFVBrowse.Click
        Dim generated_html = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim transactions = 0
        OpenFileDialogPFV.InitialDirectory = System.Reflection.Assembly.GetExecutingAssembly.Location.Replace("mgct.EXE", "data")

        If OpenFileDialogPFV.ShowDialog = DialogResult.OK Then
            enc_special = current_special
            TextBoxJFVBrowse.Text = OpenFileDialogPFV.FileName
            Dim content = fr.ReadFile(TextBoxJFVBrowse.Text)
            Dim row As Boolean = True
            If TextBoxJFVBrowse.Text.EndsWith(".mzh") Then
                ' Same rule as the copy handler: an empty current_special together with an empty
                ' first part refuses the view.
                If current_special = "" And content(0) = "" Then
                    MsgBox("You are not authorised to view the file.")
                    Exit Sub
                End If
                Dim value_total = ""
                Dim value_valuedate = ""
                Dim value_debitaccount = ""
                Dim value_rrp = ""
                Dim value_opd = ""
                If content(1).Contains("C|") = False Then
                    log = "OP-0121 : Invalid file format."
                    logUAL()
                    MsgBox(log)
                    Exit Sub
                End If

                If content(0) <> current_accountname Then
                    log = "OP-0120 : Invalid payer account."
                    logUAL()
                    MsgBox(log)
                    Exit Sub
                End If
                Dim footer = True
                Dim lines = Split(content(1), vbNewLine)
                ' First pass, which collects only the summary values. C, T and F are matched by
                ' their first character, while H must match exactly. A failure stops the pass but
                ' keeps the values found so far.
                Try
                    For Each item In lines
                        Dim val2 = Split(item, "|")

                        If val2(0).StartsWith("C") Then
                            footer = False
                            value_total = val2(2)
                            transactions = val2(1)
                        ElseIf val2(0).StartsWith("T") Then
                        ElseIf val2(0) = "H" Then
                            value_valuedate = val2(2)
                            value_debitaccount = val2(6)
                        ElseIf val2(0).StartsWith("F") Then
                            value_rrp = val2(1)
                            value_opd = val2(2)
                        End If
                    Next
                Catch ex As Exception
                End Try


                ' value_debitaccount stays empty if no H line was read, so this check then fails
                ' unless current_debitaccount is empty too.
                If value_debitaccount <> current_debitaccount Then
                    log = "OP-0120 : Invalid debit account."
                    logUAL()
                    MsgBox(log)
                    WebBrowserJFV.Navigate("about:blank")
                    WebBrowserJFV.Document.OpenNew(False)
                    WebBrowserJFV.Document.Write("")
                    WebBrowserJFV.Refresh()
                    Exit Sub
                End If

                ' The value-date text needs at least six characters. It is read as yyMMdd and
                ' shown as dd/MM/20yy, so for example 'ABCDEF' is displayed as 'EF/CD/20AB'. "RM"
                ' is removed from the total before FormatNumber.
                generated_html &= "<table width='100%' cellpadding='3'><tr><td width='20%'></td><td width='20%'></td><td align='right'></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Value Date</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(value_valuedate.Substring(4, 2) & "/" & value_valuedate.Substring(2, 2) & "/20" & value_valuedate.Substring(0, 2)) & "</b></td><td></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Account</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(value_debitaccount) & "</b></td><td></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Total Amount</b></td><td width='20%'><b>RM" & System.Net.WebUtility.HtmlEncode(FormatNumber(value_total.Replace("RM", ""), 2)) & "</b></td><td></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Total Transactions</b></td><td width='20%'><b>" & transactions & "</b></td><td></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Reference</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(value_rrp) & "</b></td><td></td></tr>" &
                    "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Other Payment Details</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(value_opd) & "</b></td><td></td></tr>" &
                    "</table><div>&nbsp;</div>" &
                    "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Biller Code (*)</b></td><td><b>Amount (*)</b></td><td><b>Ref-1 (*)</b></td><td><b>Ref-2</b></td></tr>"

                ' Second pass, which adds one table row for each T line.
                Try
                    Dim row2 = 0
                    Dim sender_name As String = ""
                    For Each item In lines
                        Dim val2 = Split(item, "|")


                        If val2(0) = "T" Then
                            ' Placeholders left over from the previous row are replaced with
                            ' &nbsp; before a new templated row is appended. The Replace calls
                            ' below then fill only the new row.
                            generated_html = generated_html.Replace("{Biller Code}", "&nbsp;")
                            generated_html = generated_html.Replace("{Amount}", "&nbsp;")
                            generated_html = generated_html.Replace("{Recipient Reference No}", "&nbsp;")
                            generated_html = generated_html.Replace("{Additional Reference No}", "&nbsp;")

                            generated_html &= "<tr><td>{Biller Code}&nbsp;</td><td>{Amount}&nbsp;</td><td>{Recipient Reference No}&nbsp;</td><td>{Additional Reference No}&nbsp;</td></tr>"

                            ' Every value is HTML-encoded before substitution. The field indexes
                            ' follow the T layout that JDMgenerate writes.
                            generated_html = generated_html.Replace("{Biller Code}", System.Net.WebUtility.HtmlEncode(val2(1)))
                            generated_html = generated_html.Replace("{Amount}", System.Net.WebUtility.HtmlEncode(val2(5)))
                            generated_html = generated_html.Replace("{Recipient Reference No}", System.Net.WebUtility.HtmlEncode(val2(2)))
                            generated_html = generated_html.Replace("{Additional Reference No}", System.Net.WebUtility.HtmlEncode(val2(3)))

                            row2 = 0
                        End If
                    Next

                Catch ex As Exception

                End Try

            End If
            ' Removes any placeholder text still in the markup, so no literal {…} reaches the
            ' page.
            generated_html = generated_html.Replace("{Biller Code}", "")
            generated_html = generated_html.Replace("{Amount}", "")
            generated_html = generated_html.Replace("{Receiving Bank ID}", "")
            generated_html = generated_html.Replace("{Recipient Reference No}", "")
            generated_html = generated_html.Replace("{Additional Reference No}", "")

            generated_html &= "</table></body></html>"
        End If
        enc_special = ""
        ' The page is replaced by opening a fresh document on about:blank and writing the
        ' generated markup into it.
        WebBrowserJFV.Navigate("about:blank")
        WebBrowserJFV.Document.OpenNew(False)
        WebBrowserJFV.Document.Write(generated_html)
        WebBrowserJFV.Refresh()
    End Sub

    ''' <summary>
    ''' Any tab change refreshes current_logintime for a logged-in user. Selecting index 1 calls
    ''' JDMgrid2form. Exceptions are discarded so switching tabs is never interrupted.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl2.SelectedIndexChanged
        Try
            If String.IsNullOrEmpty(current_username) = False Then
                current_logintime = Now
            End If

            If TabControl2.SelectedIndex = 1 Then
                JDMgrid2form()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles selection changes in the grid's combo editing control. It fills the current row from
    ''' a saved favourite whose file name is looked up in options_jfavourite by the selected text.
    ''' </summary>
    Sub JFavouriteComboSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' The cell address is read before anything else. Its Y value is the row that receives
            ' the favourite's values.
            Dim CurrentCellAddress = DataGridViewJDM.CurrentCellAddress

            Dim comboBox = CType(sender, DataGridViewComboBoxEditingControl)

            If comboBox.SelectedItem Is Nothing Then
                Exit Sub

            End If


            ' Choosing "blank" sends an Enter keystroke and leaves the row unchanged.
            If comboBox.SelectedItem.ToString = "blank" Then
                SendKeys.Send("{enter}")
                Exit Sub
            End If

            Dim filename As String
            filename = options_jfavourite(comboBox.SelectedItem.ToString)
            Dim havings = fr.ReadRecord(filename)

            ' The favourite record is keyed by the favourite form's text box names, and each key
            ' feeds the matching grid column.
            DataGridViewJDM.Rows(CurrentCellAddress.Y).Cells("jbc").Value = havings("TextBoxJFbc")
            DataGridViewJDM.Rows(CurrentCellAddress.Y).Cells("jbn").Value = havings("TextBoxJFbn")
            DataGridViewJDM.Rows(CurrentCellAddress.Y).Cells("jamount").Value = havings("TextBoxJFamount")
            DataGridViewJDM.Rows(CurrentCellAddress.Y).Cells("jrrn").Value = havings("TextBoxJFrrn")
            DataGridViewJDM.Rows(CurrentCellAddress.Y).Cells("jarn").Value = havings("TextBoxJFarn")

        Catch ex As Exception

        End Try

    End Sub


    Private Sub DataGridViewJDM_BorderStyleChanged(sender As Object, e As EventArgs) Handles DataGridViewJDM.BorderStyleChanged
    End Sub

    Private Sub DataGridViewJDM_CellErrorTextChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDM.CellErrorTextChanged
    End Sub

    Private Sub DataGridViewJDM_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDM.CellValueChanged

    End Sub


    ''' <summary>
    ''' With this handler present the grid shows no default error dialog. Setting Cancel to True
    ''' rejects the failing cell operation.
    ''' </summary>
    Private Sub DataGridViewJDM_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridViewJDM.DataError
        e.Cancel = True
    End Sub


    Private Sub DataGridViewJDM_DockChanged(sender As Object, e As EventArgs) Handles DataGridViewJDM.DockChanged
    End Sub


#End Region

End Class
