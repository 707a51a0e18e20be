' Handles the copy-and-paste payment screens of the operation form: field tooltips and key
' filtering, running totals, value-date limits, spreadsheet-style paste into the PDM and JDM
' grids, and passing data to preview dialogs. Typed characters are filtered one at a time in
' KeyPress, and the whole text is checked again on KeyUp. Each grid's KeyDown handler writes or
' clears cells and then calls the matching total routine, so the total box follows the grid. The
' two value-date handlers share the form's directreturn flag so that the changes they make do not
' re-enter them. The preview buttons recompute the total before copying header fields and grid
' rows into the preview form, and the MGEB part rebuilds the manual-entry grid's columns from the
' field dictionary of the chosen payment type.
Imports System.Text.RegularExpressions
Imports Ionic.Zip

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form


    'OP-0034 Put down below programing line to save PDM
    'OP-0035 for below regex and string check
    Private Sub TextBoxPDMopd_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMopd.MouseEnter
        ' The MouseEnter handler shows this tooltip and the MouseLeave handler below hides it, so
        ' the hint appears only while the pointer is over the box.
        _ToolTip.Show("Payer Other Payment Details" & vbNewLine & "Maxlength: 20" & vbNewLine & "Optional Field", TextBoxPDMopd)
    End Sub
    Private Sub TextBoxPDMopd_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMopd.MouseLeave
        _ToolTip.Hide(TextBoxPDMopd)
    End Sub
    ''' <summary>
    ''' A typed character is blocked by setting e.Handled if it is in the listed set or if
    ''' hasWildCharacters flags it; whether the key is a control key is passed to that check as
    ''' well.
    ''' </summary>
    Private Sub TextBoxPDMopd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMopd.KeyPress
        Dim sNotValid As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim cNotValid As Boolean = sNotValid.Contains(e.KeyChar.ToString())
        Dim e_keychar As String = e.KeyChar.ToString()
        Dim e_system As Boolean = [Char].IsControl(e.KeyChar)
        Dim IsParamWildChar As Boolean = hasWildCharacters(e_keychar, e_system)
        If cNotValid Or IsParamWildChar Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' PDMsavefile is called each time the box loses focus, so leaving the field is what triggers
    ''' the save.
    ''' </summary>
    Private Sub TextBoxPDMopd_LostFocus(sender As Object, e As EventArgs) Handles TextBoxPDMopd.LostFocus
        PDMsavefile()
    End Sub
    ''' <summary>
    ''' KeyPress only sees characters typed one at a time, so text that arrives another way, such as
    ''' a paste, is checked here as a whole after each key release and handed to
    ''' replaceWildCharacters when flagged. The control flag is always False because the whole text
    ''' is tested, not a single key.
    ''' </summary>
    Private Sub TextBox_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxPDMpn.KeyUp, TextBoxPDMamount.KeyUp, TextBoxPDMpd.KeyUp, TextBoxPDMba.KeyUp, TextBoxPDMbrn.KeyUp, TextBoxPDMoic.KeyUp, TextBoxPDMnic.KeyUp, TextBoxPDMbn.KeyUp, TextBoxPDMrr.KeyUp, TextBoxJDMopd.KeyUp, TextBoxJDMbc.KeyUp, TextBoxJDMbn.KeyUp, TextBoxJDMrrp.KeyUp, TextBoxJDMamount.KeyUp, TextBoxJDMrrn.KeyUp, TextBoxJDMarn.KeyUp, TextBoxPDMopd.KeyUp, TextBoxPDMrrp.KeyUp
        Dim senderTextBox As TextBox = CType(sender, TextBox)
        Dim checkstringx As String = senderTextBox.Text
        Dim checksystemx As Boolean = False
        Dim IsParamWildChar As Boolean = hasWildCharacters(checkstringx, checksystemx)
        If IsParamWildChar Then
            replaceWildCharacters(senderTextBox)
        End If
    End Sub

    '============================================================================================
    'OP-0037 : PDM CP to update the "total" TextBox once the [Total Amount] was keyin
    Public Sub PDMCP_total()
        ' Adds up every cpamount cell that IsNumeric accepts and skips blanks and text, then shows
        ' the sum with two decimals. For example, cells "100", "abc" and "25.5" give 125.5, shown
        ' as 125.50. It runs after each delete, paste or other key in the grid and before the
        ' preview.
        Dim total As Double = 0
        'test only digit
        Dim re As New Regex("\D")
        For Each row As DataGridViewRow In DataGridViewPDMCP.Rows
            If IsNumeric(row.Cells("cpamount").Value) Then
                total = total + row.Cells("cpamount").Value
            End If
        Next
        TextBoxPDMCPtotal.Text = FormatNumber(total, 2)
    End Sub
    '============================================================================================
    'OP-0038 Only Working Days 
    Private Sub DateTimePickerPDMCPvaluedate_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerPDMCPvaluedate.ValueChanged
        ' Setting Value below raises ValueChanged again, and the shared directreturn flag makes
        ' those nested calls return at once, so the adjustments run once per user change; the flag
        ' is cleared at the end.
        If directreturn = True Then
            Exit Sub
        End If
        directreturn = True
        ' Past dates go to now and dates beyond 30 days go to now plus 30. The result is then
        ' checked for a weekend: Saturday moves forward 2 days and Sunday forward 1 day, so both
        ' land on Monday, unless that passes the 30-day limit, when both go back to Friday.
        If Me.DateTimePickerPDMCPvaluedate.Value.Ticks < Date.Now.Ticks Then
            ' Ticks include the time of day, so a date earlier today than the current time is also
            ' moved to now.
            Me.DateTimePickerPDMCPvaluedate.Value = Date.Now()
        ElseIf Me.DateTimePickerPDMCPvaluedate.Value.Ticks > Date.Now().AddDays(30).Ticks Then
            Me.DateTimePickerPDMCPvaluedate.Value = Date.Now().AddDays(30)
        End If
        If Me.DateTimePickerPDMCPvaluedate.Value.DayOfWeek = DayOfWeek.Saturday Then
            ' Example: if now plus 30 days falls on a Sunday and that Saturday is picked, Saturday
            ' plus 2 passes the limit, so the date goes back one day to Friday.
            If Me.DateTimePickerPDMCPvaluedate.Value.AddDays(2).Ticks > Date.Now().AddDays(30).Ticks Then
                Me.DateTimePickerPDMCPvaluedate.Value = Me.DateTimePickerPDMCPvaluedate.Value.AddDays(-1)
            Else
                Me.DateTimePickerPDMCPvaluedate.Value = Me.DateTimePickerPDMCPvaluedate.Value.AddDays(2)
            End If
            ' log holds the message for both the logUAL call and the box; the date has already
            ' been moved when the box appears.
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)
        ElseIf Me.DateTimePickerPDMCPvaluedate.Value.DayOfWeek = DayOfWeek.Sunday Then
            If Me.DateTimePickerPDMCPvaluedate.Value.AddDays(1).Ticks > Date.Now().AddDays(30).Ticks Then
                Me.DateTimePickerPDMCPvaluedate.Value = Me.DateTimePickerPDMCPvaluedate.Value.AddDays(-2)
            Else
                Me.DateTimePickerPDMCPvaluedate.Value = Me.DateTimePickerPDMCPvaluedate.Value.AddDays(1)
            End If
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)
        End If
        directreturn = False
        ' Moves the selection back to the grid's first cell, which needs the grid to have at least
        ' one row.
        Me.DataGridViewPDMCP.Rows(0).Cells(0).Selected = True
    End Sub

    ''' <summary>
    ''' Keys on the PDM grid: Delete clears the current cell, Ctrl+V pastes clipboard text as a
    ''' block starting at the current cell, and any other key pressed without Ctrl recomputes the
    ''' total.
    ''' </summary>
    Private Sub DataGridViewPDMCP_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewPDMCP.KeyDown
        ' Both are -1 when there is no current cell.
        Dim curCellRow As Integer = DataGridViewPDMCP.CurrentCellAddress.Y
        Dim curCellCol As Integer = DataGridViewPDMCP.CurrentCellAddress.X
        If curCellRow < 0 Or curCellCol < 0 Then
            Return
        End If
        Dim cCell As DataGridViewCell = DataGridViewPDMCP.Rows(curCellRow).Cells(curCellCol)
        ' Keys pressed while a cell editor is open are left to the editor.
        If cCell.IsInEditMode Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then
            DataGridViewPDMCP.Rows(curCellRow).Cells(curCellCol).Value = ""
            PDMCP_total()
        ElseIf e.Control AndAlso e.KeyCode = Keys.V Then
            If curCellRow < 0 Then
                curCellRow = 0
            End If
            If curCellCol < 0 Then
                curCellCol = 0
            End If
            Try
                Dim directreturn As Boolean = False
                ' The clipboard is split into lines, and each line is split into tab-separated
                ' cells, which is the layout spreadsheets use when a range is copied.
                Dim clipLines As String() = Clipboard.GetText.Split(vbCrLf)
                Dim maxusableRow As Integer = curCellRow
                Dim maxusableCol As Integer = curCellCol
                ' The first pass only counts non-blank lines and appends rows, so every line from
                ' the current row down has a row to go to; blank lines, such as the one after a
                ' trailing line break, use no row.
                For Each s As String In clipLines
                    If Not s.Trim.ToString = "" Then
                        maxusableRow += 1
                        If maxusableRow >= Me.DataGridViewPDMCP.Rows.Count Then
                            Me.DataGridViewPDMCP.Rows.Add()
                        End If
                    End If
                Next
                ' The second pass writes the cells: the nth non-blank line goes to the current row
                ' plus n, and field k goes to the current column plus k. Example: with the cell at
                ' row 1, column 0 and the lines "A<tab>B" and "C<tab>D", cells (1,0), (1,1), (2,0)
                ' and (2,1) get A, B, C and D.
                maxusableRow = curCellRow
                For Each s As String In clipLines
                    If Not s.Trim.ToString = "" Then
                        maxusableCol = curCellCol
                        ' Leftover line-break characters are trimmed from each line so they do not
                        ' end up in the first or last cell.
                        For Each r As String In s.Trim(ControlChars.Cr, ControlChars.Lf).Split(vbTab)
                            ' Fields past the last column are dropped, not wrapped onto the next
                            ' row.
                            If maxusableCol < Me.DataGridViewPDMCP.Columns.Count Then
                                DataGridViewPDMCP.Rows(maxusableRow).Cells(maxusableCol).Value = r
                            Else
                                Exit For
                            End If
                            maxusableCol = maxusableCol + 1
                        Next
                        ' The preview button is enabled once a non-blank line has been written. An
                        ' empty clipboard, or an exception before this point, leaves it as it was.
                        Me.ButtonPDMCPpgf.Enabled = True
                        Me.ButtonPDMCPpgf.BackColor = Color.MidnightBlue
                        maxusableRow += 1
                    End If
                Next
                ' The total is taken from the values as pasted, before the loop below rewrites the
                ' third column.
                PDMCP_total()
                ' Each non-empty value in the third column (index 2) is rewritten with two
                ' decimals and no digit grouping, so "1234.5" becomes "1234.50". Values that CDbl
                ' cannot read are left as pasted because the inner Catch is empty.
                For Each ro As DataGridViewRow In Me.DataGridViewPDMCP.Rows
                    If Not IsDBNull(ro.Cells(2).Value) Then
                        If Not String.IsNullOrEmpty(ro.Cells(2).Value) Then
                            Try
                                Dim drd As Double = CDbl(ro.Cells(2).Value)
                                ro.Cells(2).Value = FormatNumber(drd, 2, , , TriState.False)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next

            Catch ex As Exception
                ' Any other failure during the paste is shown in an error box; rows added and
                ' cells written before the failure stay in the grid.
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            ' Other Ctrl shortcuts leave the grid as it is, and every remaining key refreshes the
            ' total.
            If e.Control Then Return
            PDMCP_total()
        End If
    End Sub
    '==============================================================================
    Public Sub JDMCP_total()
        ' Same sum as PDMCP_total, taken over the jamountCP column of the JDM grid and written to
        ' TextBoxJDMCPtotal.
        Dim total As Double = 0
        'test only digit
        Dim re As New Regex("\D")
        For Each row As DataGridViewRow In DataGridViewJDMCP.Rows
            If IsNumeric(row.Cells("jamountCP").Value) Then
                total = total + row.Cells("jamountCP").Value
            End If
        Next
        TextBoxJDMCPtotal.Text = FormatNumber(total, 2)
    End Sub

    ''' <summary>
    ''' Same clamping as the PDM value date: the date is kept between now and now plus 30 days, and
    ''' weekends move to Monday, or back to Friday near the limit. It uses the same directreturn
    ''' flag.
    ''' </summary>
    Private Sub DateTimePickerJDMCPvaluedate_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerJDMCPvaluedate.ValueChanged
        If directreturn = True Then
            Exit Sub
        End If
        directreturn = True
        If Me.DateTimePickerJDMCPvaluedate.Value.Ticks < Date.Now.Ticks Then
            Me.DateTimePickerJDMCPvaluedate.Value = Date.Now()
        ElseIf Me.DateTimePickerJDMCPvaluedate.Value.Ticks > Date.Now().AddDays(30).Ticks Then
            Me.DateTimePickerJDMCPvaluedate.Value = Date.Now().AddDays(30)
        End If
        If Me.DateTimePickerJDMCPvaluedate.Value.DayOfWeek = DayOfWeek.Saturday Then
            If Me.DateTimePickerJDMCPvaluedate.Value.AddDays(2).Ticks > Date.Now().AddDays(30).Ticks Then
                Me.DateTimePickerJDMCPvaluedate.Value = Me.DateTimePickerJDMCPvaluedate.Value.AddDays(-1)
            Else
                Me.DateTimePickerJDMCPvaluedate.Value = Me.DateTimePickerJDMCPvaluedate.Value.AddDays(2)
            End If
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)
        ElseIf Me.DateTimePickerJDMCPvaluedate.Value.DayOfWeek = DayOfWeek.Sunday Then
            If Me.DateTimePickerJDMCPvaluedate.Value.AddDays(1).Ticks > Date.Now().AddDays(30).Ticks Then
                Me.DateTimePickerJDMCPvaluedate.Value = Me.DateTimePickerJDMCPvaluedate.Value.AddDays(-2)
            Else
                Me.DateTimePickerJDMCPvaluedate.Value = Me.DateTimePickerJDMCPvaluedate.Value.AddDays(1)
            End If
            log = "OP-0031 : Please do not select Saturday, Sunday or public holiday."
            logUAL()
            MsgBox(log)
        End If
        directreturn = False
        Me.DataGridViewJDMCP.Rows(0).Cells(0).Selected = True
    End Sub

    ''' <summary>
    ''' Same key handling and paste as the PDM grid, applied to the JDM grid; totals come from
    ''' JDMCP_total, and ButtonJDMCPpreview is enabled once a non-blank line is pasted.
    ''' </summary>
    Private Sub DataGridViewJDMCP_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewJDMCP.KeyDown
        Dim curCellRow As Integer = DataGridViewJDMCP.CurrentCellAddress.Y
        Dim curCellCol As Integer = DataGridViewJDMCP.CurrentCellAddress.X
        If curCellRow < 0 Or curCellCol < 0 Then
            Return
        End If
        Dim cCell As DataGridViewCell = DataGridViewJDMCP.Rows(curCellRow).Cells(curCellCol)
        If cCell.IsInEditMode Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then
            DataGridViewJDMCP.Rows(curCellRow).Cells(curCellCol).Value = ""
            JDMCP_total()
        ElseIf e.Control AndAlso e.KeyCode = Keys.V Then
            If curCellRow < 0 Then
                curCellRow = 0
            End If
            If curCellCol < 0 Then
                curCellCol = 0
            End If
            Try
                Dim directreturn As Boolean = False
                Dim clipLines As String() = Clipboard.GetText.Split(vbCrLf)
                Dim maxusableRow As Integer = curCellRow
                Dim maxusableCol As Integer = curCellCol
                For Each s As String In clipLines
                    If Not s.Trim.ToString = "" Then
                        maxusableRow += 1
                        If maxusableRow >= Me.DataGridViewJDMCP.Rows.Count Then
                            Me.DataGridViewJDMCP.Rows.Add()
                        End If
                    End If
                Next
                maxusableRow = curCellRow
                For Each s As String In clipLines
                    If Not s.Trim.ToString = "" Then
                        maxusableCol = curCellCol
                        For Each r As String In s.Trim(ControlChars.Cr, ControlChars.Lf).Split(vbTab)
                            If maxusableCol < Me.DataGridViewJDMCP.Columns.Count Then
                                DataGridViewJDMCP.Rows(maxusableRow).Cells(maxusableCol).Value = r
                            Else
                                Exit For
                            End If
                            maxusableCol = maxusableCol + 1
                        Next
                        Me.ButtonJDMCPpreview.Enabled = True
                        Me.ButtonJDMCPpreview.BackColor = Color.MidnightBlue
                        maxusableRow += 1
                    End If
                Next
                JDMCP_total()
                For Each ro As DataGridViewRow In Me.DataGridViewJDMCP.Rows
                    If Not IsDBNull(ro.Cells(2).Value) Then
                        If Not String.IsNullOrEmpty(ro.Cells(2).Value) Then
                            Try
                                Dim drd As Double = CDbl(ro.Cells(2).Value)
                                ro.Cells(2).Value = FormatNumber(drd, 2, , , TriState.False)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next

            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            If e.Control Then Return
            JDMCP_total()
        End If
    End Sub

    Private Sub ButtonPDMCPgrbi_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPgrbi.Click
        ' Opens the bank ID form as a modal dialog owned by this form.
        FormGiroBankID.ShowDialog(Me)
    End Sub

    'OP-0039 JDM CP call FormJompayPreview
    Private Sub ButtonJDMCPpreview_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPpreview.Click
        ' The total is recomputed first so the preview gets the current sum, not an old value in
        ' the box. The header fields and grid rows are then copied into the default
        ' FormJompayPreview instance before it is shown modally.
        JDMCP_total()
        FormJompayPreview.DateTimePickerJDMCPvaluedate.Value = Me.DateTimePickerJDMCPvaluedate.Value
        FormJompayPreview.TextBoxJDMCPdebitaccount.Text = Me.TextBoxJDMCPdebitaccount.Text
        FormJompayPreview.TextBoxJDMCPtitle.Text = Me.TextBoxJDMCPtitle.Text
        FormJompayPreview.TextBoxJDMCPaccountname.Text = Me.TextBoxJDMCPaccountname.Text
        FormJompayPreview.TextBoxJDMCPrrp.Text = Me.TextBoxJDMCPrrp.Text
        FormJompayPreview.TextBoxJDMCPtotal.Text = Me.TextBoxJDMCPtotal.Text
        FormJompayPreview.TextBoxJDMCPopd.Text = Me.TextBoxJDMCPopd.Text
        DataGridViewToDataGridView(Me.DataGridViewJDMCP, FormJompayPreview.DataGridViewJDMCP)
        FormJompayPreview.ShowDialog(Me)
    End Sub

    'OP-0040 PDM CP call FormGiroPreview
    Private Sub ButtonPDMCPpgf_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPpgf.Click
        ' As with the JDM preview, the total is refreshed before copying, and the PDM header
        ' fields and grid go to FormGiroPreview.
        PDMCP_total()
        FormGiroPreview.DateTimePickerPDMCPvaluedate.Value = Me.DateTimePickerPDMCPvaluedate.Value
        FormGiroPreview.TextBoxPDMCPdebitaccount.Text = Me.TextBoxPDMCPdebitaccount.Text
        FormGiroPreview.TextBoxPDMCPtitle.Text = Me.TextBoxPDMCPtitle.Text
        FormGiroPreview.TextBoxPDMCPaccountname.Text = Me.TextBoxPDMCPaccountname.Text
        FormGiroPreview.TextBoxPDMCPrrp.Text = Me.TextBoxPDMCPrrp.Text
        FormGiroPreview.TextBoxPDMCPopd.Text = Me.TextBoxPDMCPopd.Text
        FormGiroPreview.TextBoxPDMCPtotal.Text = Me.TextBoxPDMCPtotal.Text
        DataGridViewToDataGridView(Me.DataGridViewPDMCP, FormGiroPreview.DataGridViewPDMCP)
        FormGiroPreview.ShowDialog(Me)
    End Sub

    Private Sub DataGridViewPDMCP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDMCP.CellContentClick

    End Sub

    Private Sub ButtonMDmgeb_Click(sender As Object, e As EventArgs) Handles ButtonMDmgeb.Click
        ' current_mgebterms gates the MGEB screen. If it is not set, the terms dialog is shown
        ' modally and the flag is checked again, and setup runs only if it is set afterwards.
        If Not current_mgebterms Then
            FormMgebTerms.ShowDialog()
            If Not current_mgebterms Then
                Exit Sub
            End If
        End If

        ' paymentmethod is set to "M" before Init and LoadMD are called, so it already holds "M"
        ' while they run.
        paymentmethod = "M"
        Init()
        LoadMD()

    End Sub

    Private Sub ButtonMGEBlist1_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist1.Click
        ' The listing forms open modelessly with this form as owner, so the grid stays usable
        ' while they are open.
        FormMgebGiroBankListing.Show(Me)
    End Sub

    Private Sub ButtonMGEBlist2_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist2.Click
        FormMgebRentasBankListing.Show(Me)
    End Sub

    Private Sub ButtonMGEBlist3_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist3.Click
        FormMgebBankChargesListing.Show(Me)
    End Sub

    Private Sub ButtonMGEBlist4_Click(sender As Object, e As EventArgs) Handles ButtonMGEBlist4.Click
        FormMgebBeneficiaryIdentityType.Show(Me)
    End Sub

    Private Sub LabelMgebDM_Click(sender As Object, e As EventArgs) Handles LabelMgebDM.Click
        ' SelectPanel switches the visible MGEB panel before the label is highlighted. The DM and
        ' FV labels also reload the favourites grid, and the F label does not.
        Me.SelectPanel(Me.PanelMGEBDM)
        Me.LabelMgebDM.BackColor = Color.MidnightBlue
        LoadGridMGeBFavourite()
    End Sub

    Private Sub LabelMgebF_Click(sender As Object, e As EventArgs) Handles LabelMgebF.Click
        Me.SelectPanel(Me.PanelMGEBF)
        Me.LabelMgebF.BackColor = Color.MidnightBlue
    End Sub

    Private Sub LabelMgebFV_Click(sender As Object, e As EventArgs) Handles LabelMgebFV.Click
        Me.SelectPanel(Me.PanelMGEBFV)
        Me.LabelMgebFV.BackColor = Color.MidnightBlue
        LoadGridMGeBFavourite()
    End Sub

    Private Sub ComboBoxMGEBPaymentType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxMGEBPaymentType.SelectedIndexChanged
        ' The grid is unbound first so the old table can be replaced.
        DataGridViewMDM.DataSource = Nothing
        ' Mono still counts the new row entered in the old table as being added, and binds the next
        ' table with no new row; cancelling on the unbound grid's new row ends that.
        DataGridViewMDM.CancelEdit()
        Application.DoEvents()
        ' A fresh table is built on every change of payment type. Each field in the chosen type's
        ' dic that is not systemauto becomes a column named after the field, with " *" added when
        ' it is required; for example, a required field "Amount" gives "Amount *".
        MDMdt = New DataTable

        ' Index 0 maps to ObjMgebTT, 1 to ObjMgebInHouse, 2 to ObjMgebRentas and 3 to ObjMgebGiro.
        ' With no selection (-1), the table gets no columns.
        If Me.ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
            Dim obj As New ObjMgebTT
            obj.init()
            For Each key As Short In obj.dic.Keys
                If obj.dic(key).systemauto = False Then
                    If obj.dic(key).required = True Then
                        MDMdt.Columns.Add(obj.dic(key).name + " *")
                    Else
                        MDMdt.Columns.Add(obj.dic(key).name)
                    End If
                End If
            Next

        ElseIf Me.ComboBoxMGEBPaymentType.SelectedIndex = 2 Then

            Dim obj As New ObjMgebRentas
            obj.init()
            For Each key As Short In obj.dic.Keys
                If obj.dic(key).systemauto = False Then
                    If obj.dic(key).required = True Then
                        MDMdt.Columns.Add(obj.dic(key).name + " *")
                    Else
                        MDMdt.Columns.Add(obj.dic(key).name)
                    End If
                End If
            Next

        ElseIf Me.ComboBoxMGEBPaymentType.SelectedIndex = 1 Then


            Dim obj As New ObjMgebInHouse
            obj.init()
            For Each key As Short In obj.dic.Keys
                If obj.dic(key).systemauto = False Then
                    If obj.dic(key).required = True Then
                        MDMdt.Columns.Add(obj.dic(key).name + " *")
                    Else
                        MDMdt.Columns.Add(obj.dic(key).name)
                    End If
                End If
            Next

        ElseIf Me.ComboBoxMGEBPaymentType.SelectedIndex = 3 Then

            Dim obj As New ObjMgebGiro
            obj.init()
            For Each key As Short In obj.dic.Keys
                If obj.dic(key).systemauto = False Then
                    If obj.dic(key).required = True Then
                        MDMdt.Columns.Add(obj.dic(key).name + " *")
                    Else
                        MDMdt.Columns.Add(obj.dic(key).name)
                    End If
                End If
            Next

        End If

        ' Rebinding creates the grid columns from the new table, and DoEvents lets pending UI
        ' messages run before the favourites load.
        DataGridViewMDM.DataSource = MDMdt
        DataGridViewMDM.Enabled = True
        Application.DoEvents()

        LoadGridMGeBFavourite()

        ' Sorting is turned off on each column so that clicking a header cannot reorder the
        ' entered rows.
        For Each column As DataGridViewColumn In Me.DataGridViewMDM.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' With nothing selected the table has no columns, so the early exit avoids looking up
        ' index 2; otherwise the third column is hidden, which needs at least three fields.
        If Me.ComboBoxMGEBPaymentType.SelectedIndex < 0 Then Exit Sub

        DataGridViewMDM.Columns(2).Visible = False

    End Sub

End Class
