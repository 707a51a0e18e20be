' Exports the HTML shown in several WebBrowser panes, either to PDF through iTextSharp's XMLWorker
' or as raw markup to a file picked in the Excel save dialog. It also runs a hand-built record
' form over DataGridViewPDM. PDMgrid2form copies the selected row into the text boxes and combo
' box. Each control's TextChanged handler writes its value back into that row and calls
' PDMsavefile, while the KeyPress handlers filter typed characters. The grid's selected cell is
' the shared current-record pointer, so navigation must move the selection before PDMgrid2form
' runs, and the PDMformnomove flag marks when the form is loading rather than being edited.
Imports System.IO
Imports System.Text.RegularExpressions
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.tool.xml
Partial Public Class FormOperation
    Inherits Form

    Private Sub ButtonUALpdf_Click(sender As Object, e As EventArgs) Handles ButtonUALpdf.Click

        ' The export runs only when a path is confirmed; cancelling writes nothing and logs
        ' nothing.
        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc = New Document()
            Dim strReader As StringReader

            ' An empty pane is replaced by a body holding one non-breaking space, so the parser
            ' receives well-formed XHTML and the PDF gets some content.
            If String.IsNullOrEmpty(WebBrowserUAL.DocumentText) Then
                strReader = New StringReader("<html><body>&nbsp;</body></html>")

            Else

                ' Every "16px" in inline styles becomes "10px" to shrink text for the page; for
                ' example "font-size:16px" turns into "font-size:10px".
                strReader = New StringReader(WebBrowserUAL.DocumentText.Replace("16px", "10px"))
            End If


            ' FileMode.Create overwrites any file already at the chosen path.
            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                ' The writer must be attached before Open, ParseXHtml must run between Open and
                ' Close, and Close must come before the Using block disposes the stream so the
                ' finished PDF is flushed into it.
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()

                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)

                doc.Close()
            End Using

            ' log is a shared field; it gets the message before logUAL is called, and the user
            ' sees the same text.
            log = "OP-0002 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()

        End If
    End Sub

    ''' <summary>
    ''' Same export steps as the UAL pane, reading WebBrowserSEL and logging code OP-0001.
    ''' </summary>
    Private Sub ButtonSELpdf_Click(sender As Object, e As EventArgs) Handles ButtonSELpdf.Click

        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc = New Document()
            Dim strReader As StringReader

            If String.IsNullOrEmpty(WebBrowserSEL.DocumentText) Then
                strReader = New StringReader("<html><body>&nbsp;</body></html>")

            Else

                strReader = New StringReader(WebBrowserSEL.DocumentText.Replace("16px", "10px"))
            End If


            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()

                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)

                doc.Close()
            End Using

            log = "OP-0001 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()
        End If

    End Sub

    ''' <summary>
    ''' Same export steps as the UAL pane, reading WebBrowserEPF and logging code OP-0003.
    ''' </summary>
    Private Sub ButtonEPFpdf_Click(sender As Object, e As EventArgs) Handles ButtonEPFpdf.Click

        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc = New Document()
            Dim strReader As StringReader

            If String.IsNullOrEmpty(WebBrowserEPF.DocumentText) Then
                strReader = New StringReader("<html><body>&nbsp;</body></html>")

            Else

                strReader = New StringReader(WebBrowserEPF.DocumentText.Replace("16px", "10px"))
            End If


            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()

                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)

                doc.Close()
            End Using

            log = "OP-0003 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()

        End If
    End Sub

    Private Sub ButtonASPrint_Click(sender As Object, e As EventArgs) Handles ButtonASPrint.Click
        ' Printing passes the rendered page to the browser control's own print dialog, without any
        ' of the HTML edits the exports make.
        WebBrowserAS.ShowPrintDialog()
    End Sub

    Private Sub ButtonASexcel_Click(sender As Object, e As EventArgs) Handles ButtonASexcel.Click

        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then

            Dim path As String
            path = SaveFileDialogExcel.FileName

            ' StreamWriter creates or overwrites the file and writes plain markup text, so the
            ' file holds HTML under whatever name was chosen.
            Dim sw As StreamWriter = New StreamWriter(path)

            ' The chain removes the interactive column. The "Action" header cell and "-" cells are
            ' dropped, cells holding input buttons are hidden with display:none, and spans shrink
            ' by one to match; a cell spanning 3 columns becomes colspan='2' because one column is
            ' gone.
            Dim html_with_sig As String = WebBrowserAS.DocumentText.Replace("16px", "10px").Replace("colspan='3'", "colspan='2'").Replace("<td><b>Action</b></td>", "").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'")

            ' A second pass narrows colspan='5' to 4 and drops the " - " cells that are written
            ' with spaces.
            html_with_sig = html_with_sig.Replace("16px", "10px").Replace("colspan='5'", "colspan='4'").Replace("<td> - </td>", "")
            sw.Write(html_with_sig)

            ' Close flushes the buffered text to disk; the success message follows only after the
            ' write completes.
            sw.Close()
            log = "OP-0005 : " & "Excel has been successfully saved as " & path

            MsgBox(log)
            Call logUAL()

        End If

    End Sub

    Private Sub ButtonASpdf_Click(sender As Object, e As EventArgs) Handles ButtonASpdf.Click

        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc As New Document
            Dim html_with_sig As String
            ' The same stripping as the Excel export of this pane, so both files show the same
            ' table.
            html_with_sig = WebBrowserAS.DocumentText.Replace("16px", "10px").Replace("colspan='3'", "colspan='2'").Replace("<td><b>Action</b></td>", "").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'")
            html_with_sig = html_with_sig.Replace("16px", "10px").Replace("colspan='5'", "colspan='4'").Replace("<td> - </td>", "")

            ' Replace on an empty string still yields an empty string, so this check detects a
            ' blank pane even after the edits above.
            If String.IsNullOrEmpty(html_with_sig) Then
                html_with_sig = "<html><body>&nbsp;</body></html>"
            End If
            Dim strReader As New StringReader(html_with_sig)
            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()
                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)
                doc.Close()
            End Using

            log = "OP-0005 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()

        End If
    End Sub

    Private Sub ButtonMFPrint_Click(sender As Object, e As EventArgs) Handles ButtonMFPrint.Click
        ' Prints the MF pane through the browser control's dialog, unchanged.
        WebBrowserMF.ShowPrintDialog()
    End Sub

    Private Sub ButtonMFpdf_Click(sender As Object, e As EventArgs) Handles ButtonMFpdf.Click
        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc = New Document()
            Dim strReader As StringReader

            If String.IsNullOrEmpty(WebBrowserMF.DocumentText) Then
                strReader = New StringReader("<html><body>&nbsp;</body></html>")

            Else
                ' For this pane the action column is removed by narrowing colspan='6' to 5,
                ' deleting the "Action" header and "-" cells, and hiding the button cells.
                Dim html_with_sig As String = WebBrowserMF.DocumentText.Replace("16px", "10px").Replace("colspan='6'", "colspan='5'").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'").Replace("<td><b>Action</b></td>", "")

                ' Without RegexOptions.Singleline, "." stops at line breaks. A match therefore
                ' runs from a script opening tag to the last closing script tag on that same line,
                ' and the greedy (.*) takes everything between them.
                Dim regex As Regex = New Regex("<script[^>]*>(.*)</script>", RegexOptions.IgnoreCase)
                ' Matched script elements are removed before the markup reaches the XHTML parser.
                html_with_sig = regex.Replace(html_with_sig, "")
                strReader = New StringReader(html_with_sig)

            End If

            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()

                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)

                doc.Close()
            End Using

            log = "OP-0006 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()

        End If
    End Sub

    Private Sub ButtonMFexcel_Click(sender As Object, e As EventArgs) Handles ButtonMFexcel.Click

        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then

            Dim path As String
            path = SaveFileDialogExcel.FileName

            Dim sw As StreamWriter = New StreamWriter(path)
            ' The pane's markup is written exactly as shown, with none of the column stripping the
            ' AS export applies.
            sw.Write(WebBrowserMF.DocumentText)
            sw.Close()
            log = "OP-0006 : " & "Excel has been successfully saved as " & path

            MsgBox(log)
            Call logUAL()

        End If

    End Sub

    Private Sub ButtonRpdf_Click(sender As Object, e As EventArgs) Handles ButtonRpdf.Click

        If SaveFileDialogPdf.ShowDialog = DialogResult.OK Then
            Dim doc = New Document()
            Dim strReader As StringReader

            If String.IsNullOrEmpty(WebBrowserR.DocumentText) Then
                strReader = New StringReader("<html><body>&nbsp;</body></html>")

            Else

                ' Same export steps as the UAL pane, reading WebBrowserR and logging code OP-0004.
                strReader = New StringReader(WebBrowserR.DocumentText.Replace("16px", "10px"))
            End If


            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
                doc.Open()

                XMLWorkerHelper.GetInstance().ParseXHtml(writer, doc, strReader)

                doc.Close()
            End Using

            log = "OP-0004 : " & "PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            Call logUAL()


        End If
    End Sub

    ''' <summary>
    ''' Loads the form controls from the grid row that holds the selected cell.
    ''' </summary>
    Private Sub PDMgrid2form()
        Dim col_sel As Integer = 0
        Dim row_sel As Integer = 0
        ' SelectedCells.Item(0) throws when nothing is selected; the first cell is then selected
        ' and row_sel stays 0, so record 1 is shown.
        Try
            col_sel = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
            row_sel = DataGridViewPDM.SelectedCells.Item(0).RowIndex
        Catch ex As Exception
            DataGridViewPDM.Rows(0).Cells(0).Selected = True
        End Try

        ' Setting Text below still fires each TextChanged handler. The flag only stops those
        ' handlers from appending a grid row; they still write the value back and call
        ' PDMsavefile.
        PDMformnomove = True 'To Disable text change event for all textboxes
        TextBoxPDMbn.Text = DataGridViewPDM.Rows(row_sel).Cells("bn").Value
        TextBoxPDMba.Text = DataGridViewPDM.Rows(row_sel).Cells("ba").Value
        Try
            ' A cell holding Nothing makes ToString throw, so the amount box is cleared instead.
            TextBoxPDMamount.Text = DataGridViewPDM.Rows(row_sel).Cells("amount").Value.ToString.Trim
        Catch ex As Exception
            TextBoxPDMamount.Text = ""
        End Try

        ComboBoxPDMrbi.Text = DataGridViewPDM.Rows(row_sel).Cells("rbi").Value
        TextBoxPDMpd.Text = DataGridViewPDM.Rows(row_sel).Cells("pd").Value
        TextBoxPDMrr.Text = DataGridViewPDM.Rows(row_sel).Cells("rr").Value
        TextBoxPDMnic.Text = DataGridViewPDM.Rows(row_sel).Cells("nic").Value
        TextBoxPDMoic.Text = DataGridViewPDM.Rows(row_sel).Cells("oic").Value
        TextBoxPDMbrn.Text = DataGridViewPDM.Rows(row_sel).Cells("brn").Value
        TextBoxPDMpn.Text = DataGridViewPDM.Rows(row_sel).Cells("pn").Value

        ' The label is 1-based: row index 4 shows "Record 5".
        TextBoxPDMrecord.Text = "Record " & (row_sel + 1)
        PDMformnomove = False


    End Sub

    Private Sub PDMform2grid()
    End Sub

    Private Sub ButtonPDMprev_Click(sender As Object, e As EventArgs) Handles ButtonPDMprev.Click

        Dim col_sel As Integer
        Dim row_sel As Integer
        Try
            col_sel = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
            row_sel = DataGridViewPDM.SelectedCells.Item(0).RowIndex

            ' Clamps at the first row: index 3 moves to 2, and index 0 stays 0.
            If row_sel > 0 Then
                row_sel = row_sel - 1

            Else
                row_sel = 0

            End If

            ' Selecting the cell moves SelectedCells(0), which PDMgrid2form and the field handlers
            ' read as the current row.
            ' Mono keeps the old cell selected too (MultiSelect is False), and SelectedCells(0) with it.
            DataGridViewPDM.ClearSelection()
            DataGridViewPDM.Rows(row_sel).Cells(col_sel).Selected = True

            TextBoxPDMrecord.Text = "Record " & (row_sel + 1)

        Catch ex As Exception
            ' With no selection, the first cell is selected and the label is reset to match.
            DataGridViewPDM.Rows(0).Cells(0).Selected = True
            TextBoxPDMrecord.Text = "Record 1"

        End Try
        ' PDMgrid2form runs after the selection moves because it reads the row from
        ' SelectedCells(0).
        Call PDMgrid2form()
    End Sub

    Private Sub ButtonPDMnext_Click(sender As Object, e As EventArgs) Handles ButtonPDMnext.Click

        Dim col_sel As Integer
        Dim row_sel As Integer
        Try
            col_sel = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
            row_sel = DataGridViewPDM.SelectedCells.Item(0).RowIndex

            ' NewRowIndex is the empty placeholder row. With 3 records it is 3, so from row 2 the
            ' form moves to row 3 ("Record 4", empty fields) and then stays there. Typing on it
            ' makes the TextChanged handlers append a real row.
            If row_sel < DataGridViewPDM.NewRowIndex Then
                row_sel = row_sel + 1

            Else
                ' If the grid has no placeholder row, NewRowIndex is -1, Rows(-1) throws, and the
                ' Catch falls back to the first cell.
                row_sel = DataGridViewPDM.NewRowIndex

            End If

            ' Mono keeps the old cell selected too (MultiSelect is False), and SelectedCells(0) with it.
            DataGridViewPDM.ClearSelection()
            DataGridViewPDM.Rows(row_sel).Cells(col_sel).Selected = True

            TextBoxPDMrecord.Text = "Record " & (row_sel + 1)

        Catch ex As Exception
            DataGridViewPDM.Rows(0).Cells(0).Selected = True
            TextBoxPDMrecord.Text = "Record 1"

        End Try


        Call PDMgrid2form()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' Any tab switch by a logged-in user refreshes current_logintime; with an empty user
            ' name the time is left alone.
            If current_username <> "" Then
                current_logintime = Now()
            End If

            ' Switching to tab index 1 reloads the record form from the selected row. Any
            ' exception in either step is swallowed, so changing tabs never raises.
            If TabControl1.SelectedIndex = 1 Then
                Call PDMgrid2form()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxPDMbn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMbn.KeyPress
        ' Setting e.Handled drops the typed character. A key is dropped when it appears in
        ' str_char or when hasWildCharacters returns True for it; that call also receives whether
        ' the key is a control character.
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)

        If o = True Or str_wild = True Then
            e.Handled = True

        End If


    End Sub


    Private Sub CheckBoxPDMSelectAll_MouseEnter(sender As Object, e As EventArgs) Handles CheckBoxPDMSelectAll.MouseEnter
        _ToolTip.Show("Select All", CheckBoxPDMSelectAll)
    End Sub
    Private Sub CheckBoxPDMSelectAll_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxPDMSelectAll.MouseLeave
        _ToolTip.Hide(CheckBoxPDMSelectAll)
    End Sub

    Private Sub CheckBoxJDMSelectAll_MouseEnter(sender As Object, e As EventArgs) Handles CheckBoxJDMSelectAll.MouseEnter
        _ToolTip.Show("Select All", CheckBoxJDMSelectAll)
    End Sub
    Private Sub CheckBoxJDMSelectAll_MouseLeave(sender As Object, e As EventArgs) Handles CheckBoxJDMSelectAll.MouseLeave
        _ToolTip.Hide(CheckBoxJDMSelectAll)
    End Sub

    Private Sub TextBoxPDMbn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMbn.MouseEnter
        _ToolTip.Show("Name of Beneficiary" & vbCrLf & "Maxlength: 16" & vbCrLf & "Mandatory Field", TextBoxPDMbn)
    End Sub
    Private Sub TextBoxPDMbn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMbn.MouseLeave
        _ToolTip.Hide(TextBoxPDMbn)
    End Sub
    Private Sub TextBoxPDMbn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMbn.TextChanged
        ' The selected cell is the current-record pointer, and this line throws if nothing is
        ' selected.
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        ' Typing on the placeholder row first appends a real row. With 3 records, NewRowIndex and
        ' row_sel are both 3, and Rows.Add inserts at index 3 and pushes the placeholder to 4, so
        ' the write below lands in the new record. While PDMgrid2form loads, PDMformnomove skips
        ' this step.
        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        DataGridViewPDM.Rows.Item(row_sel).Cells("bn").Value = TextBoxPDMbn.Text
        ' Selecting a cell in this row keeps SelectedCells(0) on the same record for the next
        ' handler.
        DataGridViewPDM.Rows.Item(row_sel).Cells("bn").Selected = True
        ' The data is saved after every change, so each keystroke triggers a save.
        Call PDMsavefile()

    End Sub

    Private Sub TextBoxPDMba_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMba.KeyPress
        ' Account input rejects this whole punctuation set, hyphen included, along with anything
        ' hasWildCharacters flags.
        Dim str_char As String = "`-=[]\;',./~!@#$%^&*¥()_+|}{"":?><"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)


        If o = True Or str_wild = True Then
            e.Handled = True
        End If


    End Sub
    Private Sub TextBoxPDMba_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMba.MouseEnter
        _ToolTip.Show("Account of Beneficiary" & vbCrLf & "Maxlength: 17" & vbCrLf & "Mandatory Field", TextBoxPDMba)
    End Sub
    Private Sub TextBoxPDMba_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMba.MouseLeave
        _ToolTip.Hide(TextBoxPDMba)
    End Sub
    Private Sub TextBoxPDMba_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMba.TextChanged

        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex


        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        Try
            ' Editing the account also caps the amount. "1,500,000.00" loses its commas, converts
            ' to 1500000, and is replaced by "1000000". Text that does not convert throws and is
            ' ignored. Setting the text fires the amount TextChanged handler, which stores the
            ' capped value.
            If CType(TextBoxPDMamount.Text.Replace(",", ""), Double) > 1000000 Then
                TextBoxPDMamount.Text = "1000000"
            End If

        Catch ex As Exception
        End Try


        DataGridViewPDM.Rows.Item(row_sel).Cells("ba").Value = TextBoxPDMba.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("ba").Selected = True

        Call PDMsavefile()

    End Sub
    Private Sub TextBoxPDMamount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMamount.KeyPress
        ' Letters, space, minus, comma and the listed symbols are rejected; digits and the period
        ' are not in this list.
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)

        If o = True Or str_wild = True Then
            e.Handled = True

        End If


    End Sub

    Private Sub TextBoxPDMamount_LostFocus(sender As Object, e As EventArgs) Handles TextBoxPDMamount.LostFocus

        ' Any text IsNumeric rejects, including an empty box, becomes "0.00".
        If Not IsNumeric(TextBoxPDMamount.Text) Then
            TextBoxPDMamount.Text = "0.00"

        Else
            ' Formats to two decimals with digit grouping off, so "1234.5" becomes "1234.50" and
            ' never "1,234.50".
            TextBoxPDMamount.Text = FormatNumber(TextBoxPDMamount.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
        End If

        ' Minus signs are stripped after formatting, so a value formatted as "-5.00" is stored as
        ' "5.00".
        TextBoxPDMamount.Text = TextBoxPDMamount.Text.Replace("-", "")

        ' Unlike the TextChanged handlers, this path never appends a row when the placeholder is
        ' selected.
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        ' Setting Text above already fired TextChanged for this cell; this write and save store
        ' the final formatted value.
        DataGridViewPDM.Rows.Item(row_sel).Cells("amount").Value = TextBoxPDMamount.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("amount").Selected = True

        Call PDMsavefile()


    End Sub
    Private Sub TextBoxPDMamount_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMamount.MouseEnter
        _ToolTip.Show("Payment Amount" & vbCrLf & "Max Amount/transaction: 1,000,000" & vbCrLf & "Mandatory Field", TextBoxPDMamount)
    End Sub
    Private Sub TextBoxPDMamount_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMamount.MouseLeave
        _ToolTip.Hide(TextBoxPDMamount)
    End Sub
    Private Sub TextBoxPDMamount_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMamount.TextChanged

        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        ' Each keystroke stores the raw text; the two-decimal form arrives only when the box loses
        ' focus.
        DataGridViewPDM.Rows.Item(row_sel).Cells("amount").Value = TextBoxPDMamount.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("amount").Selected = True

        Call PDMsavefile()

    End Sub

    Private Sub ComboBoxPDMrbi_MouseEnter(sender As Object, e As EventArgs) Handles ComboBoxPDMrbi.MouseEnter
        _ToolTip.Show("Bank of Recipient" & vbCrLf & "Mandatory Field" & vbCrLf & "(Please select from the list)", ComboBoxPDMrbi)
    End Sub
    Private Sub ComboBoxPDMrbi_MouseLeave(sender As Object, e As EventArgs) Handles ComboBoxPDMrbi.MouseLeave
        _ToolTip.Hide(ComboBoxPDMrbi)
    End Sub
    Private Sub ComboBoxPDMrbi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPDMrbi.SelectedIndexChanged
        Dim col_sel As Integer
        ' Only the column read is guarded; the row read below still throws when nothing is
        ' selected.
        Try
            col_sel = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Catch ex As Exception
        End Try

        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex


        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        ' Stores the selected list item object itself, which is Nothing when no item is selected.
        DataGridViewPDM.Rows.Item(row_sel).Cells("rbi").Value = ComboBoxPDMrbi.SelectedItem
        DataGridViewPDM.Rows.Item(row_sel).Cells("rbi").Selected = True

        Call PDMsavefile()


    End Sub

    Private Sub TextBoxPDMpd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMpd.KeyPress
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|'¥[]^"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)

        If o = True Or str_wild = True Then
            e.Handled = True

        End If


    End Sub
    Private Sub TextBoxPDMpd_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMpd.MouseEnter
        _ToolTip.Show("Recipient Other Payment Details" & vbCrLf & "(To appear in Recipient Statement)" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field", TextBoxPDMpd)
    End Sub
    Private Sub TextBoxPDMpd_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMpd.MouseLeave
        _ToolTip.Hide(TextBoxPDMpd)
    End Sub
    Private Sub TextBoxPDMpd_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMpd.TextChanged
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        DataGridViewPDM.Rows.Item(row_sel).Cells("pd").Value = TextBoxPDMpd.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("pd").Selected = True

        Call PDMsavefile()

    End Sub


    Private Sub TextBoxPDMrr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMrr.KeyPress
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|'¥[]^"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)

        If o = True Or str_wild = True Then
            e.Handled = True

        End If


    End Sub
    Private Sub TextBoxPDMrr_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMrr.MouseEnter
        _ToolTip.Show("Recipient Reference" & vbCrLf & "(To appear in Recipient Statement)" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field", TextBoxPDMrr)
    End Sub
    Private Sub TextBoxPDMrr_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMrr.MouseLeave
        _ToolTip.Hide(TextBoxPDMrr)
    End Sub
    Private Sub TextBoxPDMrr_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMrr.TextChanged
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        DataGridViewPDM.Rows.Item(row_sel).Cells("rr").Value = TextBoxPDMrr.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("rr").Selected = True

        Call PDMsavefile()

    End Sub

    Private Sub TextBoxPDMnic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMnic.KeyPress
        ' Only Enter (13), Backspace (8) and characters IsNumeric accepts, meaning digits, get
        ' through.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxPDMnic_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMnic.TextChanged
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        ' Hyphens are stripped before storing, so pasted "12-34" is saved as "1234" while the box
        ' keeps the hyphen.
        DataGridViewPDM.Rows.Item(row_sel).Cells("nic").Value = TextBoxPDMnic.Text.Replace("-", "")
        DataGridViewPDM.Rows.Item(row_sel).Cells("nic").Selected = True

        Call PDMsavefile()

    End Sub

    Private Sub TextBoxPDMoic_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMoic.MouseEnter
        _ToolTip.Show("Old IC of Payee" & vbCrLf & "Maxlength: 8" & vbCrLf & "Optional Field", TextBoxPDMoic)
    End Sub
    Private Sub TextBoxPDMoic_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMoic.MouseLeave
        _ToolTip.Hide(TextBoxPDMoic)
    End Sub
    Private Sub TextBoxPDMoic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMoic.KeyPress
        ' Uses the same rejected set as the account field.
        Dim str_char As String = "`-=[]\;',./~!@#$%^&*¥()_+|}{"":?><"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)


        If o = True Or str_wild = True Then
            e.Handled = True
        End If

    End Sub
    Private Sub TextBoxPDMoic_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMoic.TextChanged
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex

        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        ' Stores the text unchanged, unlike the nic field, which strips hyphens.
        DataGridViewPDM.Rows.Item(row_sel).Cells("oic").Value = TextBoxPDMoic.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("oic").Selected = True

        Call PDMsavefile()

    End Sub

    Private Sub TextBoxPDMbrn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMbrn.KeyPress
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|'¥[]^"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)


        If o = True Or str_wild = True Then
            e.Handled = True
        End If

    End Sub
    Private Sub TextBoxPDMbrn_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMbrn.TextChanged
        Dim col_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).ColumnIndex
        Dim row_sel As Integer = DataGridViewPDM.SelectedCells.Item(0).RowIndex


        If DataGridViewPDM.NewRowIndex = row_sel And PDMformnomove = False Then
            DataGridViewPDM.Rows.Add()

        End If

        ' Stores the text as typed and saves, following the same row-append rule as the other
        ' fields.
        DataGridViewPDM.Rows.Item(row_sel).Cells("brn").Value = TextBoxPDMbrn.Text
        DataGridViewPDM.Rows.Item(row_sel).Cells("brn").Selected = True

        Call PDMsavefile()

    End Sub

    Private Sub TextBoxPDMpn_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMpn.KeyPress
        Dim str_char As String = "/?{}!""%&*<>;@#_$~|'¥[]^"

        Dim o As Boolean = str_char.Contains(e.KeyChar.ToString)
        Dim s As String = e.KeyChar.ToString

        Dim semicolon As Boolean = Char.IsControl(e.KeyChar)

        Dim str_wild As Boolean = hasWildCharacters(s, semicolon)

        If o = True Or str_wild = True Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Each tooltip is shown on MouseEnter and hidden on MouseLeave of the same control; the limits
    ''' it names are not checked in these handlers.
    ''' </summary>
    Private Sub TextBoxPDMpn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMpn.MouseEnter
        _ToolTip.Show("ID / Passport No." & vbCrLf & "Maxlength: 20" & vbCrLf & "Optional Field", TextBoxPDMpn)
    End Sub
    Private Sub TextBoxPDMpn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMpn.MouseLeave
        _ToolTip.Hide(TextBoxPDMpn)
    End Sub

End Class
