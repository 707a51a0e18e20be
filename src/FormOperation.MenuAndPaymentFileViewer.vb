' Runs the main operation form. On load it fills the bank lists and option dictionaries from the
' system option files, and sets the current debit account, account name and client ID. It then
' shows FormCP when current_cp is not set, and logs out if current_cp is still unset afterwards. A
' timer keeps the header clock, grid row numbers, amount formatting and totals current for the two
' payment grids, and it removes rows marked "blank". Menu labels switch panels through SelectPanel
' and highlight the chosen label, and some of them also reload their panel. The payment file
' viewer renders a chosen .dat or .mzh file as an HTML table, after checking it against the
' logged-in account.
Partial Public Class FormOperation
    Inherits Form

    ''' <summary>
    ''' Steps run in order: option lists, then the fixed.crt account values, then the panel loaders,
    ''' tooltips and welcome text, and finally the FormCP check that can end the session.
    ''' </summary>
    Private Sub FormOperation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' All four lookups read the same options file and differ only by the Field value they ask
        ' for; only the first one decides whether the form can open at all.
        Dim rbis = fw.FilterRecords(root & "system/options.crt", "Field", "Receiving Bank ID")
        Dim giros = fw.FilterRecords(root & "system/options.crt", "Field", "GiroSwiftList")
        Dim rentasbs = fw.FilterRecords(root & "system/options.crt", "Field", "RentasSwiftList")
        Dim ttbs = fw.FilterRecords(root & "system/options.crt", "Field", "TTPaymentMethod")

        Dim t As Dictionary(Of String, String)

        ' The grid's rbi column is a combo column, so its item list gets the same bank values as
        ' the two combo boxes.
        Dim rbicols As DataGridViewComboBoxColumn = DataGridViewPDM.Columns("rbi")

        ' The three lists are emptied first, so they hold only the values added in the loop below.
        ComboBoxPDMrbi.Items.Clear()
        ComboBoxMFrbi.Items.Clear()
        rbicols.Items.Clear()

        PanelMDPaymentMethod.Dock = DockStyle.Fill

        '' read rbi
        If rbis Is Nothing Then
            ' Without bank records the form cannot work, so the user is sent back to FormMain and
            ' no further setup runs.
            MsgBox("Incomplete initialization, please import Master Bank Listing.")
            FormMain.Show()
            ' Posted: under Mono a form closed inside its own Load throws from Show.
            BeginInvoke(New MethodInvoker(AddressOf Close))
            Return
        End If

        ' Every key except "Field" of each record becomes one entry in all three bank lists, in
        ' the same order, so the lists stay identical.
        For Each item In rbis
            ' A record that fails to read is skipped silently; entries already added from it stay
            ' in the lists.
            Try
                t = fr.ReadRecord(item)
                ' options_rbi is overwritten for each record, so after the loop it holds only the
                ' last record's dictionary, which the .mzh viewer uses to turn a bank code into a
                ' display name.
                options_rbi = t
                For Each k In t.Keys
                    If k = "Field" Then
                        Continue For
                    End If

                    ComboBoxPDMrbi.Items.Add(t(k))
                    rbicols.Items.Add(t(k))
                    ComboBoxMFrbi.Items.Add(t(k))
                Next
            Catch ex As Exception

            End Try
        Next

        ' Rows(0) must already exist on the grid here, or this line throws out of Load.
        TextBoxPDMrecord.Text = "Record 1"
        DataGridViewPDM.Rows(0).Cells(0).Selected = True

        '' read giro bank
        options_girob = New Dictionary(Of String, ClassGiroBank)
        ' options_girob is rebuilt on every Load. Each non-Field key is a routing number, and its
        ' value is a ';'-separated list: participating bank, abbreviation, first BIC, then up to
        ' two more BICs. For example, "Bank A;BA;CODE1" fills the first three fields and leaves
        ' bic_code2 and bic_code3 unset.
        For Each item In giros
            ' A value with fewer than three parts, or a routing number already added, throws; the
            ' Catch then drops the remaining keys of that record but keeps what was added before.
            Try
                t = fr.ReadRecord(item)
                For Each k In t.Keys
                    If k = "Field" Then
                        Continue For
                    End If
                    Dim tt As String() = Split(t(k), ";")
                    Dim tttmp As New ClassGiroBank
                    tttmp.routing_number = k
                    tttmp.participating_bank = tt(0)
                    tttmp.bank_abbreviation = tt(1)
                    tttmp.bic_code1 = tt(2)
                    If tt.Length > 3 Then tttmp.bic_code2 = tt(3)
                    If tt.Length > 4 Then tttmp.bic_code3 = tt(4)
                    options_girob.Add(k, tttmp)
                Next
            Catch ex As Exception

            End Try
        Next

        '' read rentas bank
        For Each item In rentasbs
            ' As with options_rbi, only the last successfully read record remains in
            ' options_rentasb.
            Try
                t = fr.ReadRecord(item)
                options_rentasb = t
            Catch ex As Exception

            End Try
        Next

        '' read ttb
        For Each item In ttbs
            ' Likewise only the last successfully read record remains in options_ttb.
            Try
                t = fr.ReadRecord(item)
                options_ttb = t
            Catch ex As Exception

            End Try
        Next

        '' read fixed to load debit account
        rbis = fr.ReadFile(root & "system\fixed.crt")
        For Each item In rbis
            t = fr.ReadRecord(item)
            ' Each record is checked for one key only, in the order Debit Account, Account Name,
            ' Client ID, so a record holding two of them contributes just the first.
            If ContainsDic(t.Keys, "Debit Account") Then
                ' The debit account goes into the debit fields of the PDM, PDM CP, JDM and JDM CP
                ' panels and into current_debitaccount, which the .mzh viewer compares with each
                ' file's H line.
                TextBoxPDMdebitaccount.Text = t("Debit Account")
                TextBoxPDMCPdebitaccount.Text = t("Debit Account")
                TextBoxJDMdebitaccount.Text = t("Debit Account")
                TextBoxJDMCPdebitaccount.Text = t("Debit Account")
                current_debitaccount = t("Debit Account")
            ElseIf ContainsDic(t.Keys, "Account Name") Then
                ' current_accountname also feeds the welcome label and must equal the first line
                ' of any .mzh file opened in the viewer.
                TextBoxPDMaccountname.Text = t("Account Name")
                TextBoxPDMCPaccountname.Text = t("Account Name")
                TextBoxJDMaccountname.Text = t("Account Name")
                TextBoxJDMCPaccountname.Text = t("Account Name")
                current_accountname = t("Account Name")
            ElseIf ContainsDic(t.Keys, "Client ID") Then
                current_clientid = t("Client ID")
            End If
        Next

        TopLabel()
        LoadMD()
        LoadFO()

        ' Tooltips are looked up by column name, so renaming a column in the designer makes
        ' Columns return Nothing and this line throw.
        DataGridViewPDM.Columns("bn").ToolTipText = "Name of Beneficiary" & vbCrLf & "Maxlength: 16" & vbCrLf & "Mandatory Field"
        DataGridViewPDM.Columns("ba").ToolTipText = "Account of Beneficiary" & vbCrLf & "Maxlength: 17" & vbCrLf & "Mandatory Field"
        DataGridViewPDM.Columns("amount").ToolTipText = "Payment Amount" & vbCrLf & "Max Amount/transaction: 1,000,000" & vbCrLf & "Mandatory Field"
        DataGridViewPDM.Columns("rbi").ToolTipText = "Bank of Recipient" & vbCrLf & "Mandatory Field" & vbCrLf & "(Please select from the list)"
        DataGridViewPDM.Columns("pd").ToolTipText = "Recipient Other Payment Details" & vbCrLf & "(To appear in Recipient Statement)" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field"
        DataGridViewPDM.Columns("rr").ToolTipText = "Recipient Reference" & vbCrLf & "(To appear in Recipient Statement)" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field"
        DataGridViewPDM.Columns("nic").ToolTipText = "New IC of Payee" & vbCrLf & "Maxlength: 12 (Numeric)" & vbCrLf & "Optional Field"
        DataGridViewPDM.Columns("oic").ToolTipText = "Old IC of Payee" & vbCrLf & "Maxlength: 8" & vbCrLf & "Optional Field"
        DataGridViewPDM.Columns("brn").ToolTipText = "Business Registration No." & vbCrLf & "Maxlength: 20" & vbCrLf & "Optional Field"
        DataGridViewPDM.Columns("pn").ToolTipText = "ID / Passport No." & vbCrLf & "Maxlength: 20" & vbCrLf & "Optional Field"

        ' The JDM grid gets the same first-cell selection and tooltip treatment as the PDM grid.
        DataGridViewJDM.Rows(0).Cells(0).Selected = True
        DataGridViewJDM.Columns("jbc").ToolTipText = "Biller Code" & vbCrLf & "Maxlength: 10" & vbCrLf & "Mandatory Field"
        DataGridViewJDM.Columns("jbn").ToolTipText = "Biller Code Name" & vbCrLf & "Maxlength: 50" & vbCrLf & "Optional Field"
        DataGridViewJDM.Columns("jamount").ToolTipText = "Payment Amount" & vbCrLf & "Max Amount/transaction: 1,000,000" & vbCrLf & "Mandatory Field"
        DataGridViewJDM.Columns("jrrn").ToolTipText = "Ref-1" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field"
        DataGridViewJDM.Columns("jarn").ToolTipText = "Ref-2" & vbCrLf & "Maxlength: 30" & vbCrLf & "Optional Field"

        ' This has to follow the fixed.crt loop, since current_accountname is only set there.
        LabelCompany.Text = "Welcome " & current_accountname & ","

        ' As child controls of the grids, the select-all check boxes are positioned and drawn
        ' within the grid rather than the form.
        DataGridViewPDM.Controls.Add(CheckBoxPDMSelectAll)
        DataGridViewJDM.Controls.Add(CheckBoxJDMSelectAll)

        ' An exception from showing FormCP is swallowed, so the check below still decides by
        ' reading current_cp again after the dialog closes.
        Try
            If Not current_cp Then
                FormCP.ShowDialog()
            End If
        Catch ex As Exception

        End Try

        ' If current_cp is still False, the user is logged out and Load ends here.
        If Not current_cp Then
            logout()
            Return
        End If
    End Sub

    Private Sub TopLabel()
        ' The format gives day-first dates and 24-hour time; since this runs on every tick, the
        ' clock's resolution follows the timer interval.
        LabelTop.Text = " Username : " & current_username & "           " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
    End Sub
    ''' <summary>
    ''' Both grids are processed the same way each tick, then their totals are recalculated.
    ''' </summary>
    Private Sub timer_tick()
        TopLabel()

        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            ' A row whose third cell holds "blank" is removed and the grid saved. The method
            ' returns at once because the Rows collection has just changed under the For Each.
            ' That also skips the JDM grid and the totals until the next tick, so several blank
            ' rows are removed one per tick.
            If row.Cells(2).Value = "blank" Then
                DataGridViewPDM.Rows.Remove(row)
                PDMsavefile()
                Return
            End If

            Try
                ' Column 5 values are reformatted to two decimals without digit grouping, so
                ' 1234.5 becomes "1234.50". The selected cell is left as is so the user's current
                ' cell is not rewritten. Non-numeric text makes FormatNumber throw, and the Catch
                ' ignores it, so the value stays as typed.
                If Not row.Cells(5).Value Is Nothing Then
                    If Not row.Cells(5).Selected Then
                        row.Cells(5).Value = FormatNumber(row.Cells(5).Value, 2, , , TriState.False)
                    End If
                End If
            Catch ex As Exception

            End Try

            ' The new-row placeholder gets no number; other rows are numbered from 1 in their
            ' header cell, so a removal renumbers the rest on the next tick.
            If row.IsNewRow Then
                Continue For
            End If
            row.HeaderCell.Value = (row.Index + 1).ToString
        Next

        For Each row As DataGridViewRow In DataGridViewJDM.Rows
            ' Same removal rule as the PDM grid, saving through JDMsavefile instead.
            If row.Cells(2).Value = "blank" Then
                DataGridViewJDM.Rows.Remove(row)
                JDMsavefile()
                Return
            End If

            Try
                If Not row.Cells(5).Value Is Nothing Then
                    If Not row.Cells(5).Selected Then
                        row.Cells(5).Value = FormatNumber(row.Cells(5).Value, 2, , , TriState.False)
                    End If
                End If
            Catch ex As Exception

            End Try

            If row.IsNewRow Then
                Continue For
            End If
            row.HeaderCell.Value = (row.Index + 1).ToString
        Next

        ' Totals are recomputed only on ticks where no blank row was removed.
        PDMTotal()
        JDMTotal()
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        timer_tick()
    End Sub

    Private Sub LabelMD_Click(sender As Object, e As EventArgs) Handles LabelMD.Click
        ' Opening this panel always resets it to the web view, hiding the payment-method panel
        ' that Load docked to fill, then reloads it through LoadMD.
        SelectPanel(PanelMD)
        LabelMD.BackColor = Color.MidnightBlue

        '' load web
        WebBrowserMD.Visible = True
        PanelMDPaymentMethod.Visible = False
        LoadMD()
    End Sub

    Private Sub LabelPDM_Click(sender As Object, e As EventArgs) Handles LabelPDM.Click
        ' Each opening calls PDMloadfile again, so the grid follows the saved file rather than
        ' keeping unsaved edits from earlier visits.
        SelectPanel(PanelPDM)
        LabelPDM.BackColor = Color.MidnightBlue

        '' load pdm data into datagrid if exist
        PDMloadfile()
    End Sub
    Private Sub LabelPDMCP_Click(sender As Object, e As EventArgs) Handles LabelPDMCP.Click
        SelectPanel(PanelPDMCP)
        LabelPDMCP.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelFO_Click(sender As Object, e As EventArgs) Handles LabelFO.Click
        SelectPanel(PanelFO)
        LabelFO.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelR_Click(sender As Object, e As EventArgs) Handles LabelR.Click
        ' Each opening resets the report panel: the browser is blanked, the four date pickers
        ' cannot go past today, and the tabs are rebuilt.
        SelectPanel(PanelR)
        LabelR.BackColor = Color.MidnightBlue
        WebBrowserR.Navigate("about:blank")
        TabControlR.TabPages.Clear()
        DateTimePickerRfrom.MaxDate = Today
        DateTimePickerRto.MaxDate = Today
        DateTimePickerRJfrom.MaxDate = Today
        DateTimePickerRJto.MaxDate = Today

        ' An empty paymentmethod shows all three report tabs; "G" and "J" show only their own tab,
        ' and any other value shows only TabPageRM.
        If paymentmethod <> "" Then
            If paymentmethod = "G" Then
                TabControlR.TabPages.Add(TabPageRG)
            ElseIf paymentmethod = "J" Then
                TabControlR.TabPages.Add(TabPageRJ)
            Else
                TabControlR.TabPages.Add(TabPageRM)
            End If
        Else
            TabControlR.TabPages.Add(TabPageRG)
            TabControlR.TabPages.Add(TabPageRJ)
            TabControlR.TabPages.Add(TabPageRM)
        End If

    End Sub

    Private Sub LabelUAL_Click(sender As Object, e As EventArgs) Handles LabelUAL.Click
        SelectPanel(PanelUAL)
        LabelUAL.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelSEL_Click(sender As Object, e As EventArgs) Handles LabelSEL.Click
        SelectPanel(PanelSEL)
        LabelSEL.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelEPF_Click(sender As Object, e As EventArgs) Handles LabelEPF.Click
        SelectPanel(PanelEPF)
        LabelEPF.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelAS_Click(sender As Object, e As EventArgs) Handles LabelAS.Click
        ' PerformClick runs ButtonASUser's Click handler, so the panel opens on that view without
        ' duplicating the handler's code.
        SelectPanel(PanelAS)
        LabelAS.BackColor = Color.MidnightBlue
        ' load account services
        ButtonASUser.PerformClick()
    End Sub

    Private Sub LabelMF_Click(sender As Object, e As EventArgs) Handles LabelMF.Click
        SelectPanel(PanelMF)
        LabelMF.BackColor = Color.MidnightBlue
        ' load management favourite
        LoadMFFavourite()
    End Sub

    Private Sub LabelBR_Click(sender As Object, e As EventArgs) Handles LabelBR.Click
        ' The filter button's Click handler is reused to fill the browser when the panel opens.
        SelectPanel(PanelBR)
        LabelBR.BackColor = Color.MidnightBlue
        '' load content to browser
        ButtonBRfilter.PerformClick()
    End Sub

    Private Sub LabelPFV_Click(sender As Object, e As EventArgs) Handles LabelPFV.Click
        SelectPanel(PanelPFV)
        LabelPFV.BackColor = Color.MidnightBlue
    End Sub

    ''' <summary>
    ''' Builds an HTML page from the chosen file and writes it into WebBrowserPFV. The extension
    ''' selects the parser: each .dat line is read as a record dictionary, while a .mzh file has an
    ''' account line first and ';'-separated H, F, T and A lines in its second element. Any other
    ''' extension, or a cancelled dialog, yields an empty page.
    ''' </summary>
    Private Sub ButtonPFVBrowse_Click(sender As Object, e As EventArgs) Handles ButtonPFVBrowse.Click
        ' content is the running HTML; every file value added to it goes through HtmlEncode, so
        ' the text shows literally instead of being read as markup.
        Dim content As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        ' transcount counts T lines in a .mzh file and fills {totalrecords}; it stays 0 for .dat
        ' files, whose page has no such placeholder.
        Dim transcount As Integer = 0

        ' Location is a filesystem path. The match on "mgct.EXE" is case-sensitive, so a
        ' differently named executable leaves the path unchanged.
        OpenFileDialogPFV.InitialDirectory = System.Reflection.Assembly.GetExecutingAssembly().Location.Replace("mgct.EXE", "data")
        If OpenFileDialogPFV.ShowDialog() = DialogResult.OK Then
            ' enc_special holds the current user's value only while the file is read, and it is
            ' cleared before each early return and at the end, also when the dialog is cancelled.
            enc_special = current_special
            TextBoxPFVBrowse.Text = OpenFileDialogPFV.FileName

            Dim data() As String = fr.ReadFile(TextBoxPFVBrowse.Text)

            Dim first As Boolean = True

            If TextBoxPFVBrowse.Text.EndsWith(".dat") Then
                ' A user whose current_permission is "Yes" may not open a .dat file from a path
                ' containing "\Yes".
                If current_permission = "Yes" And TextBoxPFVBrowse.Text.Contains("\Yes") Then
                    MsgBox("You are not authorised to view the file.")
                    enc_special = ""
                    Return
                End If

                Dim dict As Dictionary(Of String, String)
                For Each line In data
                    ' Blank lines are skipped. Every other line must be a record whose Filename
                    ' equals the opened file's name; otherwise the browser is cleared and nothing
                    ' is shown, even if earlier lines were valid. A renamed .dat file is therefore
                    ' refused here.
                    If line = "" Then
                        Continue For
                    End If

                    dict = fr.ReadRecord(line)

                    If Not ContainsDic(dict.Keys, "Filename") Then
                        WebBrowserPFV.Navigate("about:blank")
                        WebBrowserPFV.Document.OpenNew(False)
                        WebBrowserPFV.Document.Write("")
                        WebBrowserPFV.Refresh()
                        enc_special = ""
                        Return
                    Else
                        If dict("Filename") <> System.IO.Path.GetFileName(TextBoxPFVBrowse.Text) Then
                            WebBrowserPFV.Navigate("about:blank")
                            WebBrowserPFV.Document.OpenNew(False)
                            WebBrowserPFV.Document.Write("")
                            WebBrowserPFV.Refresh()
                            enc_special = ""
                            Return
                        End If
                    End If

                    ' Summary rows come from the first record only (Total RM, Value Date, Debit
                    ' Account and the payer fields); later records add just their detail row, and
                    ' every record must carry all keys read here.
                    If first Then
                        content &= "<table width='100%' cellpadding='3'><tr><td width='20%'></td><td width='20%'></td><td align='right'><b>Archieved GIRO File, Total RM" & System.Net.WebUtility.HtmlEncode(dict("Total RM")) & "</b></td></tr>" &
                            "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Value Date</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(dict("Value Date")) & "</b></td><td></td></tr>" &
                            "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Debit Account</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(dict("Debit Account")) & "</b></td><td></td></tr>" &
                            "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Reference</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(dict("Recipient Reference for Payer")) & "</b></td><td></td></tr>" &
                            "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Other Payment Details</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(dict("Other Payment Details for Payer")) & "</b></td><td></td></tr></table>" &
                            "<div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
                            "<tr><td><b>Beneficiary Name (*)</b></td><td><b>Beneficiary Account (*)</b></td><td><b>Amount (*)</b></td><td><b>Receiving Bank ID (*)</b></td><td><b>Recipient Other Payment Details (*)</b></td><td><b>Recipient Reference (*)</b></td><td><b>New IC</b></td><td><b>Old IC</b></td><td><b>Business Reg No.</b></td><td><b>Policy/Army ID/Passport No.</b></td></tr>"
                        first = False
                    End If

                    content &= "<tr><td>" & System.Net.WebUtility.HtmlEncode(dict("Beneficiary Name")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Beneficiary Account")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Amount")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Receiving Bank ID")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Recipient Other Payment Details")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Recipient Reference")) & "</td><td>" & System.Net.WebUtility.HtmlEncode(dict("New IC")) & "&nbsp;</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Old IC")) & "&nbsp;</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Business Reg No")) & "&nbsp;</td><td>" & System.Net.WebUtility.HtmlEncode(dict("Passport No")) & "&nbsp;</td></tr>"
                Next
            ElseIf TextBoxPFVBrowse.Text.EndsWith(".mzh") Then
                ' The .mzh file is refused when there is no current_special and its first line is
                ' empty.
                If current_special = "" And data(0) = "" Then
                    MsgBox("You are not authorised to view the file.")
                    enc_special = ""
                    Return
                End If

                Dim tot_amount As String = ""
                Dim valuedate As String = ""
                Dim debitaccount As String = ""

                ' data(1) holds the whole body and must contain at least one ';' to count as a
                ' .mzh body.
                If Not data(1).Contains(";") Then
                    log = "OP-0121 : Invalid file format."
                    logUAL()
                    MsgBox(log)
                    enc_special = ""
                    Return
                End If

                ' data(0) must equal the logged-in account name; a mismatch is logged through
                ' logUAL with code OP-0120 and shown to the user.
                If data(0) <> current_accountname Then
                    log = "OP-0120 : Invalid debit account."
                    logUAL()
                    MsgBox(log)
                    enc_special = ""
                    Return
                End If

                ' read header
                Dim lines() As String = Split(data(1), vbCrLf)
                ' The first pass collects the header values. For example, "Amount : RM(1,234.50)"
                ' loses "Amount", ":", the spaces, "RM(" and ")" in turn, leaving "1,234.50"; a
                ' line "Value Date : abc" leaves "abc". On the H line, zero-based field 6 is the
                ' debit account.
                For Each line As String In lines
                    Dim item() As String = Split(line, ";")
                    If item(0).StartsWith("Amount") Then
                        tot_amount = item(0).Replace("Amount", "").Replace(":", "").Replace(" ", "").Replace("RM(", "").Replace(")", "")
                    ElseIf item(0).StartsWith("Value Date") Then
                        valuedate = item(0).Replace("Value Date", "").Replace(":", "").Replace(" ", "")
                    ElseIf item(0) = "H" Then
                        debitaccount = item(6)
                    End If
                Next

                ' The H line's debit account must match current_debitaccount from fixed.crt;
                ' otherwise the refusal is logged and the browser is cleared.
                If debitaccount <> current_debitaccount Then
                    log = "OP-0120 : Invalid debit account."
                    logUAL()
                    MsgBox(log)
                    WebBrowserPFV.Navigate("about:blank")
                    WebBrowserPFV.Document.OpenNew(False)
                    WebBrowserPFV.Document.Write("")
                    WebBrowserPFV.Refresh()
                    enc_special = ""
                    Return
                End If

                ' FormatNumber adds two decimals and grouping, so "1234.5" shows as "1,234.50";
                ' text it cannot parse leaves ftot_amount empty, and the total shows as just "RM".
                Dim ftot_amount As String = ""
                Try
                    ftot_amount = FormatNumber(tot_amount.Replace("RM", ""), 2)
                Catch ex As Exception

                End Try
                ' The summary keeps {totalrecords}, {payerrr} and {payeropd} as placeholders, to
                ' be filled once the detail lines have been read.
                content &= "<table width='100%' cellpadding='3'><tr><td width='20%'></td><td width='20%'></td><td align='right'></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Value Date</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(valuedate) & "</b></td><td></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Debit Account</b></td><td width='20%'><b>" & System.Net.WebUtility.HtmlEncode(debitaccount) & "</b></td><td></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Total Amount</b></td><td width='20%'><b>RM" & System.Net.WebUtility.HtmlEncode(ftot_amount) & "</b></td><td></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Total Transactions</b></td><td width='20%'><b>{totalrecords}</b></td><td></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Reference</b></td><td width='20%'><b>{payerrr}</b></td><td></td></tr>" &
                "<tr><td width='20%' style='background-color:#333333;color:#fff'><b>Payer Other Payment Details</b></td><td width='20%'><b>{payeropd}</b></td><td></td></tr></table>" &
                "<div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>Beneficiary Name (*)</b></td><td><b>Beneficiary Account (*)</b></td><td><b>Amount (*)</b></td><td><b>Receiving Bank ID (*)</b></td><td><b>Recipient Other Payment Details (*)</b></td><td><b>Recipient Reference (*)</b></td><td><b>New IC</b></td><td><b>Old IC</b></td><td><b>Business Reg No.</b></td><td><b>Policy/Army ID/Passport No.</b></td></tr>"

                ' The second pass builds the detail rows: each T line starts a row and the A lines
                ' after it fill the other columns. Any exception here, such as a line too short
                ' for its Substring, ends the pass and keeps the rows built so far.
                Try
                    ' read detail
                    Dim info As Integer = 0
                    Dim convertedName As String = ""
                    For Each line In lines
                        Dim item() As String = Split(line, ";")
                        ' The H line's zero-based field 8 is looked up in options_rbi to get the
                        ' bank name shown in every following row; a missing key gives an empty
                        ' name. The H line also sets both payer placeholders to empty.
                        If item(0) = "H" Then
                            Try
                                convertedName = options_rbi(item(8))
                            Catch ex As Exception
                                convertedName = ""
                            End Try
                            content = content.Replace("{payerrr}", "")
                            content = content.Replace("{payeropd}", "")
                        ElseIf item(0) = "F" Then
                            content = content.Replace("{payerrr}", System.Net.WebUtility.HtmlEncode(item(1)))
                            content = content.Replace("{payeropd}", System.Net.WebUtility.HtmlEncode(item(2)))
                        ElseIf item(0) = "T" Then
                            transcount += 1
                            content = content.Replace("{Beneficiary Name}", "")
                            content = content.Replace("{Beneficiary Account}", "")
                            content = content.Replace("{Amount}", "")
                            content = content.Replace("{Receiving Bank ID}", "")
                            content = content.Replace("{Recipient Other Payment Details}", "")
                            content = content.Replace("{Recipient Reference}", "")
                            content = content.Replace("{New IC}", "")
                            content = content.Replace("{Old IC}", "")
                            content = content.Replace("{Business Reg No}", "")
                            content = content.Replace("{Passport No}", "")
                            content &= "<tr><td>{Beneficiary Name}</td><td>{Beneficiary Account}</td><td>{Amount}</td><td>{Receiving Bank ID}</td><td>{Recipient Other Payment Details}</td><td>{Recipient Reference}</td><td>{New IC}&nbsp;</td><td>{Old IC}&nbsp;</td><td>{Business Reg No}&nbsp;</td><td>{Passport No}&nbsp;</td></tr>"

                            Try
                                content = content.Replace("{Receiving Bank ID}", System.Net.WebUtility.HtmlEncode(convertedName))
                            Catch ex As Exception

                            End Try
                            ' From the T line, zero-based fields 5, 3 and 6 give the beneficiary
                            ' name, account and amount.
                            content = content.Replace("{Beneficiary Name}", System.Net.WebUtility.HtmlEncode(item(5)))
                            content = content.Replace("{Beneficiary Account}", System.Net.WebUtility.HtmlEncode(item(3)))
                            content = content.Replace("{Amount}", System.Net.WebUtility.HtmlEncode(item(6)))

                            ' info counts the A lines after the current T line, so each row reads
                            ' only its own A lines.
                            info = 0
                        ElseIf item(0) = "A" Then
                            info += 1
                            ' The first A line after a T line fills no column.
                            If info = 1 Then
                            ElseIf info = 2 Then
                                ' The second A line splits its text at character 20: the first 20
                                ' characters are the other payment details and the rest is the
                                ' reference, each trimmed.
                                content = content.Replace("{Recipient Other Payment Details}", System.Net.WebUtility.HtmlEncode(item(1).Substring(0, 20).Trim))
                                content = content.Replace("{Recipient Reference}", System.Net.WebUtility.HtmlEncode(item(1).Substring(20).Trim))
                            ElseIf info = 3 Then
                                ' The third A line is fixed-width: 12 characters of New IC, 8 of
                                ' Old IC, 20 of business registration, then the passport number to
                                ' the end. A 50-character line thus gives pieces of 12, 8, 20 and
                                ' 10 characters.
                                content = content.Replace("{New IC}", System.Net.WebUtility.HtmlEncode(item(1).Substring(0, 12).Trim))
                                content = content.Replace("{Old IC}", System.Net.WebUtility.HtmlEncode(item(1).Substring(12, 8).Trim))
                                content = content.Replace("{Business Reg No}", System.Net.WebUtility.HtmlEncode(item(1).Substring(20, 20).Trim))
                                content = content.Replace("{Passport No}", System.Net.WebUtility.HtmlEncode(item(1).Substring(40).Trim))
                            End If
                        End If
                    Next
                Catch ex As Exception

                End Try
            End If

            ' Blanks any placeholders the last row never received and writes the transaction count
            ' into the summary.
            content = content.Replace("{Beneficiary Name}", "")
            content = content.Replace("{Beneficiary Account}", "")
            content = content.Replace("{Amount}", "")
            content = content.Replace("{Receiving Bank ID}", "")
            content = content.Replace("{Recipient Other Payment Details}", "")
            content = content.Replace("{Recipient Reference}", "")
            content = content.Replace("{New IC}", "")
            content = content.Replace("{Old IC}", "")
            content = content.Replace("{Business Reg No}", "")
            content = content.Replace("{Passport No}", "")
            content = content.Replace("{totalrecords}", transcount.ToString())

            ' The closing tags are appended in every case, even when no table was opened, such as
            ' for an unrecognised extension.
            content &= "</table></body></html>"
        End If

        enc_special = ""

        ' Navigating to about:blank gives a document to open; OpenNew and Write then replace it
        ' with the built page.
        WebBrowserPFV.Navigate("about:blank")
        WebBrowserPFV.Document.OpenNew(False)
        WebBrowserPFV.Document.Write(content)
        WebBrowserPFV.Refresh()
    End Sub
End Class
