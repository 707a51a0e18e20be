' Shows payment CSV files in a read-only HTML table and moves pasted spreadsheet data into the MDM
' grid before it goes to a preview form. The viewer reads the chosen file twice with
' TextFieldParser. The first pass reads only the first line, to check its field count and build
' the header from the column dictionary that matches the file-name prefix. The second pass writes
' every line, the first one included, as a table row. At the same time it builds csvMGEBFVPrint, a
' quoted-CSV copy of the same table. The MDM handlers share the table MDMdt: the paste handler,
' cleanMDMrows and the preview button all edit it before FormMgebPreview binds to it.
Imports System.Data.OleDb

Imports System.Net.Mail
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Text.RegularExpressions

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts from a page that is only the head and styles, so a cancelled dialog still leaves a
    ''' blank page at the end. Each early exit clears the browser through the same four-step
    ''' sequence that the final display uses.
    ''' </summary>
    Private Sub ButtonMgebFVBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMgebFVBrowse.Click

        ' csvMGEBFVPrint is reset before the dialog opens, so a cancel also throws away the
        ' previous file's export text.
        csvMGEBFVPrint = "MGeB Payment File Viewer" + vbCrLf
        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial} .tbl{font-family:arial;font-size:10px} @media print {*{font-size:13px;font-family:Microsoft Sans Serif,Sans Serif,Arial} .tbl{font-family:arial;font-size:7px}} table { page-break-inside:auto } tr { page-break-inside:avoid; page-break-after:auto } thead { display:table-header-group }</style></head><body>"
        Dim totalamount As Integer = 0


        ' Replace is case-sensitive, so the dialog opens on the data folder only when the assembly
        ' path contains that exact spelling.
        OpenFileDialogPFV.InitialDirectory = System.Reflection.Assembly.GetExecutingAssembly().Location.Replace("mgct.EXE", "data")

        OpenFileDialogPFV.FileName = "yyyyMMddHHmmss.csv"
        OpenFileDialogPFV.Filter = "MGeB files (*.csv)|*.csv"
        If OpenFileDialogPFV.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBoxMgebFVBrowse.Text = OpenFileDialogPFV.FileName
            OpenFileDialogPFV.FileName = "yyyyMMddHHmmss.mzh"
            OpenFileDialogPFV.Filter = "Mizuho files (*.mzh)|*.mzh"

            Dim fn As String = Path.GetFileNameWithoutExtension(TextBoxMgebFVBrowse.Text)

            Dim currencymodeTitle As String = ""
            TextBoxMgebFVPayment.Text = ""
            Dim forceExit As Boolean = True
            ' The extension check is case-sensitive, so "x.CSV" is rejected, and the name must
            ' start with one of the four prefixes that later pick the column dictionary.
            If Not TextBoxMgebFVBrowse.Text.EndsWith(".csv") Or Not (fn.StartsWith("TT-") Or fn.StartsWith("BT-") Or fn.StartsWith("RTGS-") Or fn.StartsWith("ACH-")) Then
                MsgBox("Invalid file.")
                Me.WebBrowserMgebFV.Navigate("about:blank")
                Me.WebBrowserMgebFV.Document.OpenNew(False)
                Me.WebBrowserMgebFV.Document.Write("")
                Me.WebBrowserMgebFV.Refresh()
                Exit Sub
            End If

            ' The third dash-separated part of the name becomes the payment text; for "TT-A-PAY01"
            ' that is "PAY01", and any parts after it are ignored.
            Dim fnArr = Split(fn, "-")

            If fnArr.Length >= 3 Then
                TextBoxMgebFVPayment.Text = fnArr(2)
            End If

            html &= "<table cellpadding=2 cellspacing=0 border=1 class='tbl'><thead><tr>"

            Dim fields() As String

            ' This parser reads only the first line; the file is opened again for the rows, so
            ' that first line is also shown as data.
            Dim parser = New TextFieldParser(TextBoxMgebFVBrowse.Text)
            parser.TextFieldType = FieldType.Delimited
            parser.Delimiters = New String() {","}

            Dim ObjMgebTT As New ObjMgebTT
            Dim ObjMgebRentas As New ObjMgebRentas
            Dim ObjMgebInHouse As New ObjMgebInHouse
            Dim ObjMgebGiro As New ObjMgebGiro

            If Not parser.EndOfData Then
                Try
                    fields = parser.ReadFields()
                    If fn.StartsWith("TT-") Then
                        TextBoxMgebFVPaymentType.Text = "Telegraphic Transfer (TT)"
                        ' Val turns the count into a Double, and a TT first line passes only with
                        ' exactly 103 or 104 fields; the 103-field case is filled in later for
                        ' column 104.
                        If (Val(fields.Length) < 103.0# Or Val(fields.Length) > 104.0#) Then
                            MsgBox("Invalid file.")
                            Me.WebBrowserMgebFV.Navigate("about:blank")
                            Me.WebBrowserMgebFV.Document.OpenNew(False)
                            Me.WebBrowserMgebFV.Document.Write("")
                            Me.WebBrowserMgebFV.Refresh()
                            Exit Sub
                        End If
                        ObjMgebTT.init()
                        ' Headers come from the dictionary, not from the file: each entry whose
                        ' systemauto is False becomes a header cell and one quoted, comma-ended
                        ' CSV field.
                        For Each i In ObjMgebTT.dic.Keys
                            If ObjMgebTT.dic(i).systemauto = False Then
                                html += "<th><b>" & ObjMgebTT.dic(i).name & "<b></th>"
                                ' Each inner quote is doubled and the whole value is wrapped in
                                ' quotes; a name such as a"b becomes "a""b", followed by a comma.
                                csvMGEBFVPrint += """" & ObjMgebTT.dic(i).name.Replace("""", """""") & ""","
                            End If
                        Next
                    ElseIf fn.StartsWith("BT-") Then
                        TextBoxMgebFVPaymentType.Text = "INHOUSE"
                        ' INHOUSE files take the same 103-to-104 field range as TT files.
                        If (Val(fields.Length) < 103.0# Or Val(fields.Length) > 104.0#) Then
                            MsgBox("Invalid file.")
                            Me.WebBrowserMgebFV.Navigate("about:blank")
                            Me.WebBrowserMgebFV.Document.OpenNew(False)
                            Me.WebBrowserMgebFV.Document.Write("")
                            Me.WebBrowserMgebFV.Refresh()
                            Exit Sub
                        End If
                        ObjMgebInHouse.init()
                        For Each i In ObjMgebInHouse.dic.Keys
                            If ObjMgebInHouse.dic(i).systemauto = False Then
                                html += "<th><b>" & ObjMgebInHouse.dic(i).name & "<b></th>"
                                csvMGEBFVPrint += """" & ObjMgebInHouse.dic(i).name.Replace("""", """""") & ""","
                            End If
                        Next
                    ElseIf fn.StartsWith("RTGS-") Then
                        TextBoxMgebFVPaymentType.Text = "Rentas"
                        ' RTGS and ACH files must have exactly 103 fields; these files get no
                        ' default for a missing column 104.
                        If fields.Length <> 103 Then
                            MsgBox("Invalid file.")
                            Me.WebBrowserMgebFV.Navigate("about:blank")
                            Me.WebBrowserMgebFV.Document.OpenNew(False)
                            Me.WebBrowserMgebFV.Document.Write("")
                            Me.WebBrowserMgebFV.Refresh()
                            Exit Sub
                        End If
                        ObjMgebRentas.init()
                        For Each i In ObjMgebRentas.dic.Keys
                            If ObjMgebRentas.dic(i).systemauto = False Then
                                html += "<th><b>" & ObjMgebRentas.dic(i).name & "<b></th>"
                                csvMGEBFVPrint += """" & ObjMgebRentas.dic(i).name.Replace("""", """""") & ""","
                            End If
                        Next
                    ElseIf fn.StartsWith("ACH-") Then
                        TextBoxMgebFVPaymentType.Text = "GIRO"
                        If fields.Length <> 103 Then
                            MsgBox("Invalid file.")
                            Me.WebBrowserMgebFV.Navigate("about:blank")
                            Me.WebBrowserMgebFV.Document.OpenNew(False)
                            Me.WebBrowserMgebFV.Document.Write("")
                            Me.WebBrowserMgebFV.Refresh()
                            Exit Sub
                        End If
                        ObjMgebGiro.init()
                        For Each i In ObjMgebGiro.dic.Keys
                            If ObjMgebGiro.dic(i).systemauto = False Then
                                html += "<th><b>" & ObjMgebGiro.dic(i).name & "<b></th>"

                                csvMGEBFVPrint += """" & ObjMgebGiro.dic(i).name.Replace("""", """""") & ""","
                            End If
                        Next

                    End If
                Catch ex As MalformedLineException
                    MsgBox("Invalid file.")
                    Me.WebBrowserMgebFV.Navigate("about:blank")
                    Me.WebBrowserMgebFV.Document.OpenNew(False)
                    Me.WebBrowserMgebFV.Document.Write("")
                    Me.WebBrowserMgebFV.Refresh()
                    Exit Sub
                Finally
                    parser.Close()
                End Try
            End If
            ' The header row and its CSV line are closed here, even if the file had no lines and
            ' no header cells were added.
            parser.Close()
            html += "</tr></thead>"
            csvMGEBFVPrint += vbCrLf


            ' A new parser starts again at the top of the file, so every line, the first included,
            ' becomes a table row.
            parser = New TextFieldParser(TextBoxMgebFVBrowse.Text)
            parser.TextFieldType = FieldType.Delimited
            parser.Delimiters = New String() {","}

            While Not parser.EndOfData
                ' ReadFields throws before anything is appended for a malformed line; such a line,
                ' or one with too few fields for the columns, marks the file invalid.
                Try
                    fields = parser.ReadFields()

                    html += "<tr>"
                    If fn.StartsWith("TT-") Then
                        ' Dictionary keys are 1-based column numbers, so key 5 reads fields(4).
                        ' The dictionary was filled in the first pass, which is why a TT row can
                        ' be read here.
                        For Each i In ObjMgebTT.dic.Keys
                            If ObjMgebTT.dic(i).systemauto = False Then
                                ' A TT row with only 103 fields has no column 104, so the HTML and
                                ' CSV both show the fixed value 1 instead of reading past the end
                                ' of the array.
                                If i = 104 And fields.Count < 104 Then
                                    html += "<td>&nbsp;1&nbsp;</td>"
                                    csvMGEBFVPrint += """" & 1 & ""","
                                Else
                                    ' HtmlEncode keeps file values from being read as markup in
                                    ' the browser, while the CSV copy only doubles quotes.
                                    html += "<td>&nbsp;" & System.Net.WebUtility.HtmlEncode(fields(i - 1)) & "&nbsp;</td>"
                                    csvMGEBFVPrint += """" & fields(i - 1).Replace("""", """""") & ""","
                                End If
                            End If
                        Next
                    ElseIf fn.StartsWith("BT-") Then
                        For Each i In ObjMgebInHouse.dic.Keys
                            If ObjMgebInHouse.dic(i).systemauto = False Then
                                If i = 104 And fields.Count < 104 Then
                                    html += "<td>&nbsp;1&nbsp;</td>"
                                    csvMGEBFVPrint += """" & 1 & ""","
                                Else
                                    html += "<td>&nbsp;" & System.Net.WebUtility.HtmlEncode(fields(i - 1)) & "&nbsp;</td>"
                                    csvMGEBFVPrint += """" & fields(i - 1).Replace("""", """""") & ""","
                                End If
                            End If
                        Next
                    ElseIf fn.StartsWith("RTGS-") Then
                        ' Without the column-104 default, any RTGS row shorter than the highest
                        ' shown key raises IndexOutOfRangeException and ends in the catch below.
                        For Each i In ObjMgebRentas.dic.Keys
                            If ObjMgebRentas.dic(i).systemauto = False Then
                                html += "<td>&nbsp;" & System.Net.WebUtility.HtmlEncode(fields(i - 1)) & "&nbsp;</td>"
                                csvMGEBFVPrint += """" & fields(i - 1).Replace("""", """""") & ""","
                            End If
                        Next
                    ElseIf fn.StartsWith("ACH-") Then
                        For Each i In ObjMgebGiro.dic.Keys
                            If ObjMgebGiro.dic(i).systemauto = False Then
                                html += "<td>&nbsp;" & System.Net.WebUtility.HtmlEncode(fields(i - 1)) & "&nbsp;</td>"
                                csvMGEBFVPrint += """" & fields(i - 1).Replace("""", """""") & ""","
                            End If
                        Next
                    End If
                    ' Each data line ends its CSV record with CRLF, matching the header line.
                    csvMGEBFVPrint += vbCrLf
                    html += "</tr>"
                Catch ex As Exception When TypeOf ex Is MalformedLineException OrElse TypeOf ex Is IndexOutOfRangeException
                    ' The parser is closed here because Exit Sub skips the Close after the loop.
                    parser.Close()
                    MsgBox("Invalid file.")
                    Me.WebBrowserMgebFV.Navigate("about:blank")
                    Me.WebBrowserMgebFV.Document.OpenNew(False)
                    Me.WebBrowserMgebFV.Document.Write("")
                    Me.WebBrowserMgebFV.Refresh()
                    Exit Sub
                End Try
            End While
            parser.Close()

            html += "</table></body></html>"
        End If

        ' Navigating to about:blank and then OpenNew gives a fresh document, so Write replaces the
        ' page rather than adding to the old one.
        Me.WebBrowserMgebFV.Navigate("about:blank")
        Me.WebBrowserMgebFV.Document.OpenNew(False)
        Me.WebBrowserMgebFV.Document.Write(html)
        Me.WebBrowserMgebFV.Refresh()

    End Sub

    Private Sub DataGridViewMDM_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewMDM.KeyDown
        ' CurrentCellAddress is (-1,-1) when there is no current cell, which the next check
        ' rejects.
        Dim r As Integer = DataGridViewMDM.CurrentCellAddress.Y
        Dim c As Integer = DataGridViewMDM.CurrentCellAddress.X

        If r < 0 Or c < 0 Then Exit Sub
        Dim target As DataGridViewCell = DataGridViewMDM.Rows(r).Cells(c)
        ' Keys are ignored while the cell is being edited, so Delete and Ctrl+V work on the text
        ' box and not on the grid.
        If target.IsInEditMode Then Exit Sub

        If e.KeyCode = Keys.Delete Then
            ' Delete stores an empty string, not DBNull; cleanMDMrows counts such a cell as
            ' filled.
            DataGridViewMDM.Rows(r).Cells(c).Value = ""
        ElseIf e.Control AndAlso (e.KeyCode = Keys.V) Then
            If target.IsInEditMode Then
                Try
                    DataGridViewMDM.CancelEdit()
                Catch ex As Exception
                    log = ex.ToString : logUAL()
                End Try
            End If

            If r < 0 Then r = 0
            If c < 0 Then c = 0


            ' Pasting is ignored until a payment type is chosen, but cleanMDMrows still runs.
            If ComboBoxMGEBPaymentType.SelectedIndex >= 0 Then

                Dim templatealertwithcheckbox As Boolean = False


                ' Splitting on CR alone leaves the LF of each CRLF at the start of the next piece;
                ' Trim removes it before the cells are split.
                Dim textArr As String() = Clipboard.GetText().Split(ControlChars.Cr)
                Dim rr = r
                Dim cc = c
                Try
                    ' First pass: each non-blank line moves rr down one row, and a table row is
                    ' added whenever rr passes the row count. With r=5, three lines and 6 rows,
                    ' two rows are added, so grid rows 5 to 7 exist for the second pass.
                    For Each row In textArr
                        If row.Trim().ToString() <> "" Then
                            rr += 1
                            If rr > MDMdt.Rows.Count Then
                                MDMdt.Rows.Add()
                            End If
                        End If
                    Next

                    rr = r
                    For Each row In textArr
                        If row.Trim().ToString() <> "" Then
                            cc = c
                            ' Tabs at either end are kept, so empty cells at the start or end of a
                            ' copied row are pasted as empty cells in their own columns.
                            Dim rowText As String() = row.Trim(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Tab)
                            For Each data As String In rowText
                                ' Values past the last grid column are dropped, and pasting goes
                                ' on with the next line.
                                If cc >= DataGridViewMDM.Columns.Count Then Exit For

                                DataGridViewMDM.Rows(rr).Cells(cc).Value = data
                                cc += 1
                            Next
                            ' Any non-blank pasted line enables the preview button and gives it
                            ' the active colour.
                            ButtonMDMpreview.Enabled = True
                            ButtonMDMpreview.BackColor = Color.MidnightBlue
                            rr += 1
                        End If
                    Next
                Catch ex As System.Exception  'catches all of the errors
                    ' Any failure while filling cells is shown to the user; rows added in the
                    ' first pass stay in place.
                    MessageBox.Show(ex.Message, My.Application.Info.Title,
                           MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            cleanMDMrows()
        End If
    End Sub

    ''' <summary>
    ''' Pending edits are committed at every level (cell, row, grid, binding) before the scan, so
    ''' newly typed values count as filled. DoEvents lets queued UI messages run before the cells
    ''' are read.
    ''' </summary>
    Private Sub cleanMDMrows()
        Dim allempty As Boolean = True
        If MDMdt IsNot Nothing Then
            If DataGridViewMDM.IsCurrentCellDirty Then DataGridViewMDM.CommitEdit(DataGridViewDataErrorContexts.Commit)
            If DataGridViewMDM.IsCurrentRowDirty Then DataGridViewMDM.CurrentRow.DataGridView.EndEdit()
            DataGridViewMDM.EndEdit()
            Dim currencyManager1 As CurrencyManager = CType(DataGridViewMDM.BindingContext(DataGridViewMDM.DataSource, DataGridViewMDM.DataMember), CurrencyManager)
            currencyManager1.EndCurrentEdit()
            Application.DoEvents()
            ' The scan runs from the bottom up and skips the new-row placeholder. A row is empty
            ' only when every cell is DBNull or Nothing. The first such row found is removed and
            ' the scan stops, so each call removes at most one row: the lowest empty row.
            For i As Integer = DataGridViewMDM.Rows.Count - 1 To 0 Step -1
                allempty = True
                If DataGridViewMDM.Rows(i).IsNewRow Then Continue For

                For j As Integer = 0 To DataGridViewMDM.Columns.Count - 1
                    If Not IsDBNull(DataGridViewMDM.Rows(i).Cells(j).Value) And DataGridViewMDM.Rows(i).Cells(j).Value IsNot Nothing Then
                        allempty = False
                    Else
                    End If
                Next
                If allempty Then
                    DataGridViewMDM.Rows.RemoveAt(i)
                    Exit For
                End If
            Next

        End If

    End Sub
    Private Sub CheckBoxMDMSelectAll_Click(sender As Object, e As EventArgs) Handles CheckBoxMDMSelectAll.Click
        Try
            ' If the first selected cell is in column 0, selection moves to column 2 of the same
            ' row. Any exception, such as no selected cell, is ignored.
            If DataGridViewMDM.SelectedCells(0).ColumnIndex = 0 Then
                DataGridViewMDM.Rows(DataGridViewMDM.SelectedCells(0).RowIndex).Cells(2).Selected = True
            End If
        Catch ex As Exception

        End Try


        ' Every real row's mdmcheckbox cell is set to 1 or 0 to match the select-all box.
        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            If row.IsNewRow Then Continue For
            row.Cells("mdmcheckbox").Value = IIf(CheckBoxMDMSelectAll.Checked, 1, 0)
        Next
    End Sub

    Private Sub ButtonMDMpreview_Click(sender As Object, e As EventArgs) Handles ButtonMDMpreview.Click
        ' The payment type and payment text are copied to the preview form before it opens.
        FormMgebPreview.TextBoxMGEBPaymentType.Text = ComboBoxMGEBPaymentType.SelectedItem
        FormMgebPreview.TextBoxMGEBPayment.Text = TextBoxMGEBPayment.Text

        Dim Amount_AutoCorrected = False
        Dim msg As String
        ' Column 4 is normalised by currency in column 3. JPY rounds to whole units, and other
        ' currencies get two decimals, with no grouping and no leading zero. For example,
        ' "1,234.5" becomes "1234.50", JPY "1234.6" becomes "1235", and "0.5" becomes ".50". A
        ' value that cannot be formatted becomes DBNull.
        For Each row As DataRow In MDMdt.Rows
            Try
                msg = row.Item(4)
                If row.Item(3).ToString = "JPY" Then
                    row.Item(4) = FormatNumber(row.Item(4), 0, TriState.False, TriState.UseDefault, TriState.False)
                Else
                    row.Item(4) = FormatNumber(row.Item(4), 2, TriState.False, TriState.UseDefault, TriState.False)
                End If
                ' The original text is compared with the formatted value, so any change sets the
                ' flag and the user is told once after the loop.
                If msg <> row.Item(4) Then
                    Amount_AutoCorrected = True
                End If
            Catch ex As Exception
                row.Item(4) = DBNull.Value
            End Try
        Next
        If Amount_AutoCorrected Then
            MsgBox("Amount has been auto-corrected")
        End If
        ' Column 2 is shown while the preview is open and hidden again after it closes.
        DataGridViewMDM.Columns(2).Visible = True

        Dim c1 As Integer = 0

        Dim column_exchange As Integer = 0

        ' This finds the first column whose header contains "FOREIGN EXCHANGE". Index 0 is treated
        ' as not found, so a match in the first column is never filled.
        For Each c As DataGridViewColumn In DataGridViewMDM.Columns
            If c.HeaderText.ToUpper.Contains("FOREIGN EXCHANGE") Then
                column_exchange = c1
                Exit For
            End If
            c1 += 1
        Next

        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            ' Mono can leave a grid row behind whose new table row it cancelled (a click on the new
            ' row, as the favourite column takes); it has no table row to write to.
            If row.IsNewRow OrElse row.DataBoundItem Is Nothing Then Continue For
            ' Every bound row gets the fixed value "69001000" in column 2 before the preview.
            row.Cells(2).Value = "69001000"
            If column_exchange > 0 Then
                ' DBNull is checked first because String.IsNullOrEmpty would try to convert the
                ' DBNull cell. Either blank form becomes "0".
                If IsDBNull(row.Cells(column_exchange).Value) Then
                    row.Cells(column_exchange).Value = "0"
                ElseIf String.IsNullOrEmpty(row.Cells(column_exchange).Value) Then
                    row.Cells(column_exchange).Value = "0"
                End If
            End If
        Next


        ' Clearing DataSource first forces the preview grid to rebind to MDMdt, so it picks up the
        ' values written above.
        FormMgebPreview.DataGridViewMDM.DataSource = Nothing
        FormMgebPreview.DataGridViewMDM.DataSource = MDMdt
        FormMgebPreview.DataGridViewMDM.ScrollBars = ScrollBars.None
        ' ShowDialog is modal, so column 2 is hidden only after the preview form closes.
        FormMgebPreview.ShowDialog(Me)

        DataGridViewMDM.Columns(2).Visible = False
    End Sub

End Class
