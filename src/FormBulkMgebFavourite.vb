' Builds a bulk payment table by letting the user paste spreadsheet rows into a grid, then passes
' that table to a preview form. Picking a payment type rebuilds the shared DataTable MDMdt with
' one column per non-system field of the matching field-definition object and sets fileprefix. The
' paste handler fills that table, and cleanMDMrows then drops an empty row. The preview button
' formats the amount column and hands MDMdt, fileprefix and this form to FormBulkMgebPreview. A
' timer runs only while the form is active and keeps the preview button in step with the row
' count.
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.tool.xml
Public Class FormBulkMgebFavourite
    ''' <summary>
    ''' Shared by the type handler, the paste handler, preview and the timer. A new table replaces
    ''' it on every type change, so rows pasted under the previous type are dropped.
    ''' </summary>
    Dim MDMdt As DataTable = New DataTable
    Dim fileprefix As String

    Private Sub ComboBoxMGEBPaymentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMGEBPaymentType.SelectedIndexChanged
        ' The close button sets the index to -1, which ends here and leaves the current table in
        ' place.
        If ComboBoxMGEBPaymentType.SelectedIndex < 0 Then Exit Sub
        MDMdt = New DataTable
        ' Index 0 is TT, 1 InHouse, 2 Rentas and 3 Giro. Columns follow the dictionary's key
        ' order, and a required field's header gets a " *" suffix.
        If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
            Dim d As New ObjMgebTT
            d.init()
            For Each s As Int16 In d.dic.Keys
                If Not d.dic(s).systemauto Then
                    If d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name & " *")
                    If Not d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name)
                End If
            Next
            fileprefix = "TT"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
            Dim d As New ObjMgebRentas
            d.init()
            For Each s As Int16 In d.dic.Keys
                If Not d.dic(s).systemauto Then
                    If d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name & " *")
                    If Not d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name)
                End If
            Next
            fileprefix = "Rentas"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
            Dim d As New ObjMgebInHouse
            d.init()
            For Each s As Int16 In d.dic.Keys
                If Not d.dic(s).systemauto Then
                    If d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name & " *")
                    If Not d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name)
                End If
            Next
            fileprefix = "InHouse"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
            Dim d As New ObjMgebGiro
            d.init()
            For Each s As Int16 In d.dic.Keys
                If Not d.dic(s).systemauto Then
                    If d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name & " *")
                    If Not d.dic(s).required Then MDMdt.Columns.Add(d.dic(s).name)
                End If
            Next
            fileprefix = "Giro"
        End If
        DataGridViewMDM.DataSource = MDMdt
        ' Column 0 stays hidden while the user edits, because preview fills it with a fixed value
        ' rather than taking it from pasted data.
        DataGridViewMDM.Columns(0).Visible = False
        For Each dc As DataGridViewColumn In DataGridViewMDM.Columns
            ' With sorting off, grid row indexes keep the table's order, which the paste handler
            ' relies on when it writes by index.
            dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ' Mono adds the new row of this bound grid to its table as soon as it is clicked and moves to
    ' column 0 of the next new row; the clicked cell is chosen again (as in FormOperation's grid).
    Private Sub DataGridViewMDM_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMDM.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso DataGridViewMDM.CurrentCellAddress <> New Point(e.ColumnIndex, e.RowIndex) Then DataGridViewMDM.CurrentCell = DataGridViewMDM.Rows(e.RowIndex).Cells(e.ColumnIndex)
    End Sub

    Private Sub DataGridViewMDM_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewMDM.KeyDown
        Dim yV As Integer = DataGridViewMDM.CurrentCellAddress.Y
        Dim xV As Integer = DataGridViewMDM.CurrentCellAddress.X
        If yV < 0 Or xV < 0 Then Exit Sub
        Dim c As DataGridViewCell = DataGridViewMDM.Rows(yV).Cells(xV)
        ' While a cell is being edited, Delete and Ctrl+V belong to the editing control.
        If c.IsInEditMode Then Exit Sub
        If e.KeyCode = Keys.Delete Then
            ' Writes an empty string rather than DBNull, so cleanMDMrows still counts the cell as
            ' filled.
            DataGridViewMDM.Rows(yV).Cells(xV).Value = ""
        ElseIf (e.Control AndAlso e.KeyCode = Keys.V) Then
            If yV < 0 Then yV = 0
            If xV < 0 Then xV = 0
            ButtonMDMFpreview.Enabled = False
            ButtonMDMFpreview.BackColor = Color.Gray
            If ComboBoxMGEBPaymentType.SelectedIndex < 0 Then Exit Sub
            Dim errmsg As Boolean = False
            ' Splitting on carriage return leaves a line feed at the start of each following line,
            ' which the Trim calls remove. Tabs at both ends of a row are kept, so blank leading
            ' or trailing cells stay as empty columns.
            Dim inputstring() As String = Clipboard.GetText().Split(ControlChars.Cr)
            Dim yVV = yV
            Dim xVV = xV
            Try
                ' The first pass only adds rows so that every target row exists. Example: starting
                ' at row 2 of a 3-row table with 4 non-blank lines, yVV runs 3, 4, 5, 6 and a row
                ' is added at 4, 5 and 6, leaving 6 rows for targets 2 to 5.
                For Each line As String In inputstring
                    If Not line.Trim().ToString = "" Then
                        yVV = yVV + 1
                        If yVV > MDMdt.Rows.Count Then
                            MDMdt.Rows.Add()
                        End If
                    End If
                Next
                yVV = yV
                For Each line As String In inputstring
                    If Not line.Trim().ToString = "" Then
                        xVV = xV
                        ' Tabs inside the line become separate cells from the starting column
                        ' rightwards. Values past the last column are dropped by the Exit For
                        ' below.
                        Dim subString() As String = line.Trim(ControlChars.Cr, ControlChars.Lf).Split(ControlChars.Tab)
                        For Each subStr As String In subString
                            If xVV < DataGridViewMDM.Columns.Count Then DataGridViewMDM.Rows(yVV).Cells(xVV).Value = subStr Else Exit For
                            xVV = xVV + 1
                        Next
                        ButtonMDMFpreview.Enabled = True
                        ButtonMDMFpreview.BackColor = Color.MidnightBlue
                        yVV = yVV + 1
                    End If
                Next
            Catch exc As Exception
                MessageBox.Show(exc.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            cleanMDMrows()
        End If
    End Sub
    ''' <summary>
    ''' Commits any pending grid edit into the table, then scans upward from the last data row. It
    ''' removes the first row whose every cell is DBNull or Nothing and stops, so at most one row
    ''' goes per call.
    ''' </summary>
    Private Sub cleanMDMrows()
        Dim remrow As Boolean = True
        If MDMdt IsNot Nothing Then
            If (DataGridViewMDM.IsCurrentCellDirty) Then DataGridViewMDM.CommitEdit(DataGridViewDataErrorContexts.Commit)
            If (DataGridViewMDM.IsCurrentRowDirty) Then DataGridViewMDM.CurrentRow.DataGridView.EndEdit()
            DataGridViewMDM.EndEdit()
            CType(DataGridViewMDM.BindingContext(DataGridViewMDM.DataSource, DataGridViewMDM.DataMember), CurrencyManager).EndCurrentEdit()
            ' Lets the grid handle the committed edit before the rows are scanned.
            Application.DoEvents()
            For i As Integer = DataGridViewMDM.Rows.Count - 1 To 0 Step -1
                remrow = True
                If DataGridViewMDM.Rows(i).IsNewRow Then Continue For
                For ii As Integer = 0 To DataGridViewMDM.Columns.Count - 1
                    If Not IsDBNull(DataGridViewMDM.Rows(i).Cells(ii).Value) And Not DataGridViewMDM.Rows(i).Cells(ii).Value Is Nothing Then
                        remrow = False
                    Else

                    End If
                Next
                If remrow Then
                    DataGridViewMDM.Rows.RemoveAt(i)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub ButtonMGEBlist1_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist1.Click
        FormMgebGiroBankListing.Show(Me)
    End Sub
    Private Sub ButtonMGEBlist2_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist2.Click
        FormMgebRentasBankListing.Show(Me)
    End Sub

    Private Sub ButtonPDMFclose_Click(sender As Object, e As EventArgs) Handles ButtonPDMFclose.Click
        ComboBoxMGEBPaymentType.SelectedIndex = -1
        ' Unbinds the grid before the form closes.
        DataGridViewMDM.DataSource = Nothing
        Me.Close()

    End Sub

    Private Sub ButtonMDMFpreview_Click(sender As Object, e As EventArgs) Handles ButtonMDMFpreview.Click
        ' Column 4 is formatted according to the currency in column 3: JPY gets 0 decimals and any
        ' other currency gets 2. Digit grouping and the leading zero are off, so 1500 becomes
        ' "1500.00" (or "1500" for JPY) and 0.5 becomes ".50".
        For Each r As DataRow In MDMdt.Rows
            Try
                If r(3).ToString() = "JPY" Then
                    r(4) = FormatNumber(r(4), 0, TriState.False, TriState.UseDefault, TriState.False)
                Else
                    r(4) = FormatNumber(r(4), 2, TriState.False, TriState.UseDefault, TriState.False)
                End If

            Catch ex As Exception
                ' An amount that FormatNumber cannot handle is cleared rather than left
                ' unformatted.
                r(4) = DBNull.Value
            End Try
        Next
        ' Column 0 is shown and given the same fixed value in each data row only for the preview.
        ' It is hidden again once the modal dialog returns.
        DataGridViewMDM.Columns(0).Visible = True
        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            If Not row.IsNewRow Then
                row.Cells(0).Value = "69001000"
            End If
        Next
        ' The preview gets the same DataTable instance, not a copy.
        FormBulkMgebPreview.DataGridViewMDM.DataSource = MDMdt
        FormBulkMgebPreview.fileprefix = fileprefix
        FormBulkMgebPreview.p = Me
        FormBulkMgebPreview.ShowDialog(Me)
        DataGridViewMDM.Columns(0).Visible = False
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick overrides the gray state the paste handler may have set, as soon as the table
        ' has any row.
        If MDMdt.Rows.Count > 0 Then
            ButtonMDMFpreview.Enabled = True
            ButtonMDMFpreview.BackColor = Color.MidnightBlue
        Else
            ButtonMDMFpreview.Enabled = False
            ButtonMDMFpreview.BackColor = Color.Gray
        End If
    End Sub
    Private Sub FormBulkMgebFavourite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub FormBulkMgebFavourite_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The timer runs only while this form is active.
        Timer1.Start()
        ' SelectedIndexChanged fires only if the index actually changes, so reactivating with the
        ' same type keeps the pasted rows.
        ComboBoxMGEBPaymentType.SelectedItem = FormOperation.ComboBoxMGEBFPaymentType.SelectedItem
    End Sub

    Private Sub FormBulkMgebFavourite_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Timer1.Stop()
    End Sub
End Class
