' Checks JomPAY payment rows typed into a grid and writes them out as a pipe-delimited payment
' file, either through the fw writer or as plain text. ValidateValues runs whenever the form is
' activated. It marks problems in red and fills an error box, but it never stops generation.
' JDMgenerate is reached from the two generate buttons and runs its own checks, marking problems
' in yellow and stopping on any failure. After the user confirms, it builds F, H, T and C lines,
' writes a per-line backup record set under root, then writes the output file and logs. Shared
' state such as log, enc_special, current_special and the JomPAY folder option is read and set
' throughout, and log is assigned before each logUAL call.
Imports System.IO
Public Class FormJompayPreview
    Private Sub ButtonJDMCPCancel_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Activated fires each time the window regains focus, so highlights and the pass/fail label
    ''' are refreshed after every edit made elsewhere.
    ''' </summary>
    Private Sub FormJompayPreview_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ValidateValues()
    End Sub

    ''' <summary>
    ''' Encrypted chooses between fw.InsertText and a plain StreamWriter, and between the .mzh and
    ''' .text names in the save dialog. Every validation message is gathered into
    ''' generateValidationMsg and shown together before anything is written.
    ''' </summary>
    Private Sub JDMgenerate(Encrypted As Boolean)
        Dim generateValidationMsg As String = ""
        ' Keys join biller code, biller name, Ref-1 and the grid row index, so identical rows
        ' still get distinct keys. T lines come out in key string order, not grid order: a key
        ' ending in row index 10 sorts before an otherwise equal one ending in 2.
        Dim recordsJDM As New SortedDictionary(Of String, recordJDM)
        Dim newrecJDM As recordJDM

        Dim jdmdivert As Boolean = False
        Dim jgvcolj As Boolean = False
        Dim jgvbcnotfound As Boolean = False
        Dim jgvbcnwrongformat As Boolean = False
        Dim jgvmcompcode As Boolean = False
        Dim jgvbviewstaffname As Boolean = False
        Dim jgvrecjrrn As Boolean = False
        Dim jgvarnincorrect As Boolean = False

        ' The blank-form message is only collected here; the row loop still runs and the method
        ' stops later, at the message check.
        If DataGridViewJDMCP.Rows.Count = 0 Then
            log = "OP-0020 : Blank form."
            logUAL()
            generateValidationMsg = generateValidationMsg & vbNewLine & log
        End If

        If String.IsNullOrEmpty(TextBoxJDMCPrrp.Text.Trim) Then
            log = "OP-0122 : Invalid Payer Reference."
            logUAL()
            generateValidationMsg = generateValidationMsg & vbNewLine & log
            TextBoxJDMCPrrp.BackColor = Color.Yellow
        Else
            TextBoxJDMCPrrp.BackColor = Color.White
        End If

        ' Each row's cells are normalised and checked. A record is built even when the row fails,
        ' because failures only stop the method after the loop.
        For Each rowj As DataGridViewRow In DataGridViewJDMCP.Rows
            If rowj.IsNewRow Then
                Continue For
            End If

            ' Name and Ref-2 are optional, so Nothing is replaced by empty strings before they go
            ' into the key and the record.
            If rowj.Cells("jbnCP").Value Is Nothing Then
                rowj.Cells("jbnCP").Value = ""
            End If

            If rowj.Cells("jarnCP").Value Is Nothing Then
                rowj.Cells("jarnCP").Value = ""
            End If

            ' Resetting every cell to white first clears yellow left by an earlier failed attempt,
            ' so only the current problems stay marked.
            For Each cellj In rowj.Cells
                cellj.Style.BackColor = Color.White
                If cellj.Value Is DBNull.Value Then
                    cellj.Value = ""
                End If
            Next

            ' A blank biller code and one failing Mod10 share message OP-0021. jgvbcnotfound lets
            ' it be logged once per run while every bad cell is still highlighted.
            If String.IsNullOrEmpty(Trim(rowj.Cells("jbcCP").Value)) Then
                If Not jgvbcnotfound Then
                    log = "OP-0021 : Invalid Biller Code."
                    logUAL()
                    jgvbcnotfound = True
                    generateValidationMsg = generateValidationMsg & vbNewLine & log
                End If
                rowj.Cells("jbcCP").Style.BackColor = Color.Yellow
            ElseIf Not Mod10(Trim(rowj.Cells("jbcCP").Value)) Then
                If Not jgvbcnotfound Then
                    log = "OP-0021 : Invalid Biller Code."
                    logUAL()
                    jgvbcnotfound = True
                    generateValidationMsg = generateValidationMsg & vbNewLine & log
                End If
                rowj.Cells("jbcCP").Style.BackColor = Color.Yellow
            End If

            ' Amount is checked in two stages that share jgvcolj, so OP-0023 appears at most once
            ' even when both stages fail on different rows.
            If String.IsNullOrEmpty(Trim(rowj.Cells("jamountCP").Value)) Or Not IsNumeric(rowj.Cells("jamountCP").Value) Then
                If Not jgvcolj Then
                    log = "OP-0023 : Invalid Amount."
                    logUAL()
                    jgvcolj = True
                    generateValidationMsg = generateValidationMsg & vbNewLine & log
                End If
                rowj.Cells("jamountCP").Style.BackColor = Color.Yellow
            End If

            If IsNumeric(rowj.Cells("jamountCP").Value) Then
                ' The accepted range is above 0 and up to 1,000,000 inclusive: 0 and 1000000.01
                ' are flagged, 1000000 passes.
                If CDbl(rowj.Cells("jamountCP").Value) <= 0 Or CDbl(rowj.Cells("jamountCP").Value) > 1000000 Then
                    If Not jgvcolj Then
                        log = "OP-0023 : Invalid Amount."
                        logUAL()
                        jgvcolj = True
                        generateValidationMsg = generateValidationMsg & vbNewLine & log
                    End If
                    rowj.Cells("jamountCP").Style.BackColor = Color.Yellow
                End If
            End If

            ' Ref-1 is required; only blankness is tested here.
            If String.IsNullOrEmpty(Trim(rowj.Cells("jrrnCP").Value)) Then
                If Not jgvarnincorrect Then
                    log = "OP-0025 : Invalid Ref-1"
                    logUAL()
                    jgvarnincorrect = True
                    generateValidationMsg = generateValidationMsg & vbNewLine & log
                End If
                rowj.Cells("jrrnCP").Style.BackColor = Color.Yellow
            End If

            newrecJDM = New recordJDM()
            newrecJDM.bc = rowj.Cells("jbcCP").Value
            newrecJDM.bn = rowj.Cells("jbnCP").Value
            If IsNumeric(rowj.Cells("jamountCP").Value) Then
                ' Passing False for digit grouping gives plain two-decimal text, e.g. 1500.5
                ' becomes "1500.50". A non-numeric amount leaves the field unset.
                newrecJDM.amount = FormatNumber(rowj.Cells("jamountCP").Value, 2, , , False)
            End If
            newrecJDM.rrn = rowj.Cells("jrrnCP").Value
            newrecJDM.arn = rowj.Cells("jarnCP").Value

            recordsJDM.Add(rowj.Cells("jbcCP").Value & rowj.Cells("jbnCP").Value & rowj.Cells("jrrnCP").Value & rowj.Index, newrecJDM)
        Next

        ' Any collected message aborts before the confirmation and before any file is touched.
        If Not String.IsNullOrEmpty(generateValidationMsg) Then
            MsgBox(generateValidationMsg)
            Return
        End If

        If MsgBox("Please ensure Biller Code & Ref-1 are accurate." & vbNewLine & "Confirm to generate JomPAY File?", MsgBoxStyle.YesNo, "Generate JomPAY File") = MsgBoxResult.No Then
            Return
        End If

        ' enc_special is set from current_special before the file writes and cleared on the
        ' success and invalid-path outcomes.
        enc_special = current_special
        Dim nowdate = Now.ToString("yyyyMMdd")
        Dim nowtime = Now.ToString("HHmmss")
        Dim mzhfile As String

        If Encrypted Then
            ' The suggested name is "JomPAY-", a yyyyMMddHHmmss stamp from nowdate and nowtime,
            ' "-", then the form title.
            SaveFileDialogDormeria.FileName = "JomPAY-" & nowdate & nowtime & "-" & Me.TextBoxJDMCPtitle.Text & ".mzh"
            SaveFileDialogDormeria.Filter = "Dormeria Paysett (*.mzh) | *.mzh"
        Else
            SaveFileDialogDormeria.FileName = "JomPAY-" & nowdate & nowtime & "-" & Me.TextBoxJDMCPtitle.Text & ".text"
            SaveFileDialogDormeria.Filter = "Dormeria Non-encrypted Paysett (*.text) | *.text"
        End If

        Dim JDMCPcontent As String = ""
        Dim totaljompayamount As Double = 0
        ' backupFile has no timestamp and is deleted if it exists. JDMCPlogfilename carries one
        ' and is the backup actually written. Both go into a folder named from the first four
        ' characters of the value date text.
        Dim backupFile = current_special & Me.DateTimePickerJDMCPvaluedate.Text & "-" & current_username & ".dat"
        Dim JDMCPlogfilename = current_special & Me.DateTimePickerJDMCPvaluedate.Text & "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & "-" & current_username & ".dat"

        ' With option "1" the user picks the path. Cancelling either dialog leaves mzhfile empty,
        ' so nothing is written and no message is shown.
        If folderoptionjompay_1 = "1" Then
            If SaveFileDialogDormeria.ShowDialog() = DialogResult.OK Then
                If MsgBox("Confirm to save the JomPAY File as " & SaveFileDialogDormeria.FileName & "?", MsgBoxStyle.YesNo, "Generate GIRO File") = MsgBoxResult.No Then
                    Return
                Else
                    mzhfile = SaveFileDialogDormeria.FileName
                End If
            End If

        Else
            If Directory.Exists(folderoptionjompay_1_path) Then
                ' The name is derived from the log filename: ".dat" becomes ".mzh", "Yes" is
                ' removed and the username is replaced by the title. This branch uses .mzh even
                ' when Encrypted is False.
                mzhfile = folderoptionjompay_1_path & "\JomPAY-" & JDMCPlogfilename.Replace(".dat", ".mzh").Replace("Yes", "").Replace(current_username, Me.TextBoxJDMCPtitle.Text)
            End If
        End If

        ' An empty mzhfile skips all output. The else branch only reports an invalid path when the
        ' folder option is "2".
        If Not String.IsNullOrEmpty(mzhfile) Then
            If File.Exists(root & "datajom\" & Me.DateTimePickerJDMCPvaluedate.Text.Substring(0, 4) & "\" & backupFile) Then
                File.Delete(root & "datajom\" & Me.DateTimePickerJDMCPvaluedate.Text.Substring(0, 4) & "\" & backupFile)
            End If

            ' One dictionary is reused for every backup record. The header entries stay fixed
            ' while the six per-line entries are overwritten on each pass, so each record from
            ' fw.WriteRecord repeats the header.
            Dim recJDMCPtitle As New Dictionary(Of String, String)

            Dim arrRecJDMCP As New List(Of String)
            Dim JDMCPlogfilenamelogfull = JDMCPlogfilename

            lastamendusername = current_username
            lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")

            recJDMCPtitle.Add("Filename", JDMCPlogfilename)
            recJDMCPtitle.Add("Last Make Username", lastmakeusername)
            recJDMCPtitle.Add("Last Amend Username", current_username)
            recJDMCPtitle.Add("Last Make Date", lastmakedate)
            recJDMCPtitle.Add("Last Amend Date", lastamenddate)

            recJDMCPtitle.Add("Total RM", Me.TextBoxJDMCPtotal.Text)
            recJDMCPtitle.Add("Value Date", Me.DateTimePickerJDMCPvaluedate.Text)
            recJDMCPtitle.Add("Debit Account", Me.TextBoxJDMCPdebitaccount.Text)
            recJDMCPtitle.Add("title", Me.TextBoxJDMCPtitle.Text)
            recJDMCPtitle.Add("Recipient Reference for Payer", Me.TextBoxJDMCPrrp.Text)
            recJDMCPtitle.Add("Other Payment Details for Payer", Me.TextBoxJDMCPopd.Text)
            recJDMCPtitle.Add("Account Name", Me.TextBoxJDMCPaccountname.Text)

            recJDMCPtitle.Add("Line", "")
            recJDMCPtitle.Add("Biller Code", "")
            recJDMCPtitle.Add("Biller Code Name", "")
            recJDMCPtitle.Add("Amount", "")
            recJDMCPtitle.Add("Recipient Reference No", "")
            recJDMCPtitle.Add("Additional Reference No", "")

            ' The F line carries the payer reference and other payment details from the form.
            JDMCPcontent = JDMCPcontent & "F" & "|" & Me.TextBoxJDMCPrrp.Text & "|" & Me.TextBoxJDMCPopd.Text & "|"
            JDMCPcontent = JDMCPcontent & vbNewLine

            ' The H line holds the generation time as yyMMddHHmmss, the value date text, fixed
            ' literals, and the client id, debit account and account name taken from shared state
            ' rather than the form's text boxes.
            JDMCPcontent = JDMCPcontent & "H" & "|"
            JDMCPcontent = JDMCPcontent & DateTime.Now.ToString("yyMMddHHmmss") & "|"
            JDMCPcontent = JDMCPcontent & Me.DateTimePickerJDMCPvaluedate.Text & "|"
            JDMCPcontent = JDMCPcontent & "MCBM2610|"
            JDMCPcontent = JDMCPcontent & "1|"
            JDMCPcontent = JDMCPcontent & current_clientid & "|"
            JDMCPcontent = JDMCPcontent & current_debitaccount & "|"
            JDMCPcontent = JDMCPcontent & current_accountname & "|"
            JDMCPcontent = JDMCPcontent & "2|"
            JDMCPcontent = JDMCPcontent & "C|"
            JDMCPcontent = JDMCPcontent & "EN|"
            JDMCPcontent = JDMCPcontent & vbNewLine

            Dim rowcount As Integer = 1
            ' Each sorted record yields one backup record and one T line, and rowcount numbers
            ' them from 1.
            For Each key As String In recordsJDM.Keys
                recJDMCPtitle("Line") = rowcount.ToString
                recJDMCPtitle("Biller Code") = recordsJDM(key).bc
                recJDMCPtitle("Biller Code Name") = recordsJDM(key).bn
                recJDMCPtitle("Amount") = recordsJDM(key).amount
                recJDMCPtitle("Recipient Reference No") = recordsJDM(key).rrn
                recJDMCPtitle("Additional Reference No") = recordsJDM(key).arn
                arrRecJDMCP.Add(fw.WriteRecord(recJDMCPtitle))

                JDMCPcontent = JDMCPcontent & "T" & "|"
                JDMCPcontent = JDMCPcontent & recordsJDM(key).bc & "|"
                JDMCPcontent = JDMCPcontent & recordsJDM(key).rrn & "|"
                JDMCPcontent = JDMCPcontent & recordsJDM(key).arn & "|"
                JDMCPcontent = JDMCPcontent & "MYR|"
                JDMCPcontent = JDMCPcontent & recordsJDM(key).amount & "|"
                JDMCPcontent = JDMCPcontent & recordsJDM(key).rc & "|"
                JDMCPcontent = JDMCPcontent & "|"
                JDMCPcontent = JDMCPcontent & vbNewLine

                rowcount = rowcount + 1
                ' amount is text; a conversion failure is swallowed, so that line simply adds
                ' nothing to the total.
                Try
                    totaljompayamount = totaljompayamount + recordsJDM(key).amount
                Catch ex As Exception

                End Try
            Next

            'Generate backup file
            enc_special = current_special
            ' The backup is written before the payment file, so it exists even if the later write
            ' fails.
            fw.WriteFile(arrRecJDMCP.ToArray, root & "datajom\" & Me.DateTimePickerJDMCPvaluedate.Text.Substring(0, 4) & "\" & JDMCPlogfilename)

            JDMCPcontent = JDMCPcontent & "C" & "|"
            ' rowcount starts at 1 and is incremented after every line, so subtracting 1 gives the
            ' count: three T lines leave rowcount at 4 and write 3.
            JDMCPcontent = JDMCPcontent & rowcount - 1 & "|"
            ' The trailer total is summed from the formatted line amounts, not read from
            ' TextBoxJDMCPtotal, and uses the same two-decimal, ungrouped format.
            JDMCPcontent = JDMCPcontent & FormatNumber(totaljompayamount, 2, , , False) & "|"
            JDMCPcontent = JDMCPcontent & vbNewLine

            enc_special = current_special
            ' The plain branch opens the file in append mode, so deleting it first keeps an
            ' earlier file's content out of the new output.
            If File.Exists(mzhfile) Then
                File.Delete(mzhfile)
            End If

            ' Both branches write the account name first, then the F, H, T and C content.
            If Encrypted Then
                fw.InsertText(mzhfile, current_accountname)
                fw.InsertText(mzhfile, JDMCPcontent)
            Else
                Dim FileWriter = New StreamWriter(mzhfile, True)
                FileWriter.WriteLine(current_accountname)
                FileWriter.WriteLine(JDMCPcontent)
                FileWriter.Close()
            End If

            ' The success message is shown before logUAL and logMDJOM record it with logstatus
            ' "Generated".
            log = "OP-0032 : File converted successfully and saved as " & mzhfile
            logstatus = "Generated"
            MsgBox(log)
            logUAL()
            logMDJOM()

            log = "OP-0033 : Created a JomPAY File(" & current_special & Me.DateTimePickerJDMCPvaluedate.Text & "-" & current_username & ")"
            ' On success the grid and payer reference on FormOperation are cleared, so the same
            ' batch is not regenerated by mistake.
            My.Forms.FormOperation.DataGridViewJDMCP.Rows.Clear()
            My.Forms.FormOperation.TextBoxJDMCPrrp.Clear()
            Me.Close()
            Me.DataGridViewJDMCP.Rows(0).Cells(0).Selected = True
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
    ''' The encrypted button writes through fw.InsertText; the non-encrypted button below writes
    ''' plain text.
    ''' </summary>
    Private Sub ButtonJDMCPgenerate_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPgenerate.Click
        JDMgenerate(True)
    End Sub

    Private Sub ButtonJDMCPgenerateNE_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPgenerateNE.Click
        JDMgenerate(False)
    End Sub
    ''' <summary>
    ''' Works on a DataTable copy of the grid, reading columns by position: 0 biller code, 1 name, 2
    ''' amount, 3 Ref-1, 4 Ref-2. Results only affect colours, the error box and the label.
    ''' </summary>
    Public Sub ValidateValues()
        Dim dt_obj As DataTable = ToDataTable(DataGridViewJDMCP)
        Dim err As String = ""
        Dim noBlank As Boolean = False
        Dim errtext As String
        Dim count As Integer = 0

        If TextBoxJDMCPrrp.Text = "" Then
            errtext = "Payer Reference | Payer Reference is invalid."
            err = err + "Header : " + errtext + vbCrLf
            TextBoxJDMCPrrp.BackColor = Color.Red
        Else
            TextBoxJDMCPrrp.BackColor = SystemColors.Control
        End If


        For Each dr As DataRow In dt_obj.Rows
            ' count advances for every row, blank or not, so "Line n" and the highlight index
            ' count - 1 follow grid row positions.
            noBlank = False

            count = count + 1
            For arr = 0 To 4
                If IsNothing(dr(arr)) Then
                    dr(arr) = ""
                End If
            Next
            ' A row is checked only when at least one of its five fields has text; fully empty
            ' rows are skipped silently.
            For arr = 0 To 4
                If dr(arr).ToString <> "" Then
                    noBlank = True
                    Exit For
                End If
            Next

            If noBlank Then
                ' valid_string gets a maximum length per field (16, 17, 11, 20, 30) and a flag
                ' that is True for biller code, amount and Ref-1.
                errtext = valid_string("Biller Code", dr(0), 16, True)
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(0).Style.BackColor = Color.Red
                End If
                ' Mod10 runs only on a non-blank code, so a blank code is reported by valid_string
                ' alone rather than twice.
                If dr(0).ToString.Trim <> "" AndAlso Not Mod10(Trim(dr(0).ToString)) Then
                    err = err & "Line " & count & ": Biller Code | Biller Code is invalid."
                    DataGridViewJDMCP.Rows(count - 1).Cells(0).Style.BackColor = Color.Red
                End If

                errtext = valid_string("Biller Code Name", dr(1), 17, False)
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(1).Style.BackColor = Color.Red
                End If

                errtext = valid_string("Amount", dr(2), 11, True)
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(2).Style.BackColor = Color.Red
                End If

                errtext = valid_string("Ref-1", dr(3), 20, True)
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(3).Style.BackColor = Color.Red
                End If

                errtext = valid_string("Ref-2", dr(4), 30, False)
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(4).Style.BackColor = Color.Red
                End If

                'Numeric validation
                errtext = valid_decimal("Biller Code", dr(0))
                ' Biller code and amount also go through valid_decimal, so a cell can collect
                ' several messages and be coloured red more than once.
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(0).Style.BackColor = Color.Red
                End If

                errtext = valid_decimal("Amount", dr(2))
                If errtext <> "" Then
                    err = err & "Line " & count & ": " & errtext
                    DataGridViewJDMCP.Rows(count - 1).Cells(2).Style.BackColor = Color.Red
                End If

            End If
        Next

        ' Any text in err shows the error box and a red FAILED label; otherwise the box is hidden
        ' and the label reads PASSED.
        If err <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = err
            Label2.Text = "JomPAY Validation FAILED"
            Label2.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label2.Text = "JomPAY Validation PASSED"
            Label2.ForeColor = Color.White
        End If
    End Sub


    Private Sub DataGridViewJDMCP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDMCP.CellContentClick

    End Sub

    Private Sub PanelJDMCP_Paint(sender As Object, e As PaintEventArgs) Handles PanelJDMCP.Paint

    End Sub
End Class
