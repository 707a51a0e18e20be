' Event handlers of FormOperation that drive the DataGridViewJDM, DataGridViewPDM and
' DataGridViewMDM grids, the payment-method panel, the terms browser and the date-range pickers.
' Grid edits, row removals and focus loss from the header text boxes each call JDMsavefile or
' PDMsavefile. Per-column key filters are attached to the grid's editing control each time editing
' starts. RowsAdded, RowsRemoved and Paint handlers keep the row numbers and the select-all header
' check boxes in step with the grid. Mouse moves and cell entry refresh current_logintime while a
' user name is set.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DataGridView reuses one editing control across cells, so handlers attached for an earlier
    ''' cell would still fire. The method first detaches every handler it may have attached, then
    ''' attaches only those for the current column. Column 0 returns before any of this, leaving its
    ''' editing control untouched.
    ''' </summary>
    Private Sub DataGridViewJDM_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridViewJDM.EditingControlShowing
        If DataGridViewJDM.CurrentCell.ColumnIndex = 0 Then
            Return
        End If
        ' Each RemoveHandler sits in its own Try, so one failure does not skip the rest. Removing
        ' a delegate that was never attached does nothing, and a New delegate to the same method
        ' on the same form compares equal to the one attached earlier.
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckAmount)
        Catch ex As Exception
        End Try
        ' When the editing control is a TextBox the cast throws, and the Catch skips only the
        ' combo handler removal.
        Try
            Dim cell As ComboBox = CType(e.Control, ComboBox)
            RemoveHandler cell.SelectedIndexChanged, New System.EventHandler(AddressOf JFavouriteComboSelectionChanged)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckKey)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckKeyRef)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckNIC)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckStrictKey)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckStrictDigit)
        Catch ex As Exception
        End Try
        Try
            RemoveHandler e.Control.KeyUp, New KeyEventHandler(AddressOf CheckReplace)
        Catch ex As Exception
        End Try

        ' Column map: 2 gets the combo selection handler, 5 CheckAmount, 3 CheckStrictDigit, and 6
        ' and 7 CheckKeyRef alone with no CheckReplace on KeyUp. Any other column gets
        ' CheckStrictKey. Columns 3, 5 and the default also get CheckReplace on KeyUp.
        If DataGridViewJDM.CurrentCell.ColumnIndex = 2 Then
            Dim cell As ComboBox = CType(e.Control, ComboBox)
            AddHandler cell.SelectedIndexChanged, New System.EventHandler(AddressOf JFavouriteComboSelectionChanged)
        ElseIf DataGridViewJDM.CurrentCell.ColumnIndex = 5 Then
            AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckAmount)
            AddHandler e.Control.KeyUp, New KeyEventHandler(AddressOf CheckReplace)
        ElseIf DataGridViewJDM.CurrentCell.ColumnIndex = 3 Then
            AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckStrictDigit)
            AddHandler e.Control.KeyUp, New KeyEventHandler(AddressOf CheckReplace)
        ElseIf DataGridViewJDM.CurrentCell.ColumnIndex = 6 Or DataGridViewJDM.CurrentCell.ColumnIndex = 7 Then
            RemoveHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckKey)
            RemoveHandler e.Control.KeyUp, New KeyEventHandler(AddressOf CheckReplace)
            AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckKeyRef)
        Else
            AddHandler e.Control.KeyPress, New KeyPressEventHandler(AddressOf CheckStrictKey)
            AddHandler e.Control.KeyUp, New KeyEventHandler(AddressOf CheckReplace)
        End If
    End Sub

    ''' <summary>
    ''' Same detach-then-attach pattern as the JDM grid, limited to the combo handler on column 1;
    ''' column 0 returns early.
    ''' </summary>
    Private Sub DataGridViewMDM_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridViewMDM.EditingControlShowing

        If DataGridViewMDM.CurrentCell.ColumnIndex = 0 Then
            Return
        End If

        ' For text editing controls the cast fails and the Catch lets the method carry on.
        Try
            Dim cell As ComboBox = CType(e.Control, ComboBox)
            RemoveHandler cell.SelectedIndexChanged, New System.EventHandler(AddressOf MgebFavouriteComboSelectionChanged)
        Catch ex As Exception
        End Try

        Try
            If DataGridViewMDM.CurrentCell.ColumnIndex = 1 Then
                Dim cell As ComboBox = CType(e.Control, ComboBox)
                AddHandler cell.SelectedIndexChanged, New System.EventHandler(AddressOf MgebFavouriteComboSelectionChanged)
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sums the jamount column into TextBoxJDMtotal. Any cell that IsNumeric rejects, such as an
    ''' empty or text value, is rewritten to "0.00" and adds nothing. For example, values 10, "abc"
    ''' and 2.5 give 12.5, shown as 12.50, and the middle cell becomes "0.00".
    ''' </summary>
    Private Sub JDMTotal()
        Dim total As Double = 0.0
        Dim replaceString As New Regex("\D")
        For Each r As DataGridViewRow In DataGridViewJDM.Rows
            If IsNumeric(r.Cells("jamount").Value) Then
                total += r.Cells("jamount").Value
            Else
                r.Cells("jamount").Value = "0.00"
            End If
        Next

        ' This FormatNumber call leaves digit grouping at its regional default, unlike the
        ' ungrouped cell format in CellEndEdit.
        TextBoxJDMtotal.Text = FormatNumber(total, 2)
    End Sub

    Private Sub LabelMDGiro_Click(sender As Object, e As EventArgs)
        paymentmethod = "G"
        Init()
    End Sub
    Private Sub LabelMDJompay_Click(sender As Object, e As EventArgs)
        paymentmethod = "J"
        Init()
    End Sub

    ''' <summary>
    ''' Returns to the payment-method panel: hides the browser, shows PanelMDPaymentMethod and marks
    ''' LabelHome in the active colour.
    ''' </summary>
    Private Sub LabelHome_Click(sender As Object, e As EventArgs) Handles LabelHome.Click
        SelectPanel(PanelMD)
        LabelHome.BackColor = Color.MidnightBlue
        WebBrowserMD.Visible = False
        PanelMDPaymentMethod.Visible = True
    End Sub

    ''' <summary>
    ''' The terms dialog is modal, so current_giroterms is read again after it closes; if it is
    ''' still False the click ends with paymentmethod unchanged. Otherwise the method is set, then
    ''' Init and LoadMD run, then PerformClick on the filter button runs its handler for the freshly
    ''' loaded view.
    ''' </summary>
    Private Sub ButtonMDGiro_Click(sender As Object, e As EventArgs) Handles ButtonMDGiro.Click
        If current_giroterms = False Then
            My.Forms.FormGiroTerms.ShowDialog()
            If current_giroterms = False Then
                Exit Sub
            End If
        End If

        paymentmethod = "G"
        Init()
        LoadMD()
        ButtonRfilter.PerformClick()
    End Sub

    ''' <summary>
    ''' Same gate and sequence as the GIRO button, using current_jompayterms, FormJomTerms and
    ''' ButtonRJfilter.
    ''' </summary>
    Private Sub ButtonMDJompay_Click(sender As Object, e As EventArgs) Handles ButtonMDJompay.Click
        If current_jompayterms = False Then
            My.Forms.FormJomTerms.ShowDialog()
            If current_jompayterms = False Then
                Exit Sub
            End If
        End If

        paymentmethod = "J"
        Init()
        LoadMD()
        ButtonRJfilter.PerformClick()
    End Sub

    ''' <summary>
    ''' The two EJF pickers keep from no later than to: moving from past to drags to forward. Ticks
    ''' include the time of day, so the same date with a later time still counts as later.
    ''' </summary>
    Private Sub DateTimePickerEJFfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerEJFfrom.ValueChanged
        If (DateTimePickerEJFfrom.Value.Ticks > DateTimePickerEJFto.Value.Ticks) Then
            DateTimePickerEJFto.Value = DateTimePickerEJFfrom.Value
        End If
    End Sub
    ''' <summary>
    ''' Moving to before from snaps it back to from. For example, with from on day 10, picking day 5
    ''' resets to to day 10; from is never changed here.
    ''' </summary>
    Private Sub DateTimePickerEJFto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerEJFto.ValueChanged
        If (DateTimePickerEJFto.Value.Ticks < DateTimePickerEJFfrom.Value.Ticks) Then
            DateTimePickerEJFto.Value = DateTimePickerEJFfrom.Value
        End If
    End Sub

    ''' <summary>
    ''' Same clamping as the EJF pair, for the RJ pickers.
    ''' </summary>
    Private Sub DateTimePickerRJfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerRJfrom.ValueChanged
        If (DateTimePickerRJfrom.Value.Ticks > DateTimePickerRJto.Value.Ticks) Then
            DateTimePickerRJto.Value = DateTimePickerRJfrom.Value
        End If
    End Sub
    Private Sub DateTimePickerRJto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerRJto.ValueChanged
        If (DateTimePickerRJto.Value.Ticks < DateTimePickerRJfrom.Value.Ticks) Then
            DateTimePickerRJto.Value = DateTimePickerRJfrom.Value
        End If
    End Sub

    ''' <summary>
    ''' Saves first, then rewrites column 5 to two decimals without digit grouping, so "1234.5"
    ''' becomes "1234.50"; the save therefore runs with the value as typed. If CDbl cannot convert
    ''' the text, the Catch swallows the exception and the cell stays as entered.
    ''' </summary>
    Private Sub DataGridViewJDM_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDM.CellEndEdit
        JDMsavefile()
        Dim s As String
        If e.ColumnIndex = 5 Then
            s = DataGridViewJDM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Dim d As Double
            Try
                d = CDbl(s)
                DataGridViewJDM.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(d, 2, , , TriState.False)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DataGridViewJDM_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridViewJDM.UserDeletedRow
        ' As for the GIRO grid: Mono raises this also inside Rows.Clear as a draft is loaded.
        If Not DataGridViewJDM.ContainsFocus Then Exit Sub
        JDMsavefile()
    End Sub

    ''' <summary>
    ''' Writes the prebuilt csvMGEBFVPrint text as-is to the chosen path, replacing any existing
    ''' file. It then logs OP-0101 through log and logUAL and shows the message.
    ''' </summary>
    Private Sub ButtonMgebFVPrint_Click(sender As Object, e As EventArgs) Handles ButtonMgebFVPrint.Click
        SaveFileDialogExcel.Filter = "CSV (*.csv) | *.csv"
        If SaveFileDialogExcel.ShowDialog() = DialogResult.OK Then
            Dim path As String = SaveFileDialogExcel.FileName
            File.WriteAllText(path, csvMGEBFVPrint)

            log = "OP-0101 : Excel has been successfully saved as " & path
            MsgBox(log)
            logUAL()
        End If
        ' The dialog is shared, and its Excel filter is put back whether or not the user
        ' confirmed.
        SaveFileDialogExcel.Filter = "Excel (*.xls) | *.xls"
    End Sub

    Private Sub ButtonJFVPrint_Click(sender As Object, e As EventArgs) Handles ButtonJFVPrint.Click
        WebBrowserJFV.ShowPrintDialog()
    End Sub

    Private Sub ButtonPFVPrint_Click(sender As Object, e As EventArgs) Handles ButtonPFVPrint.Click
        WebBrowserPFV.ShowPrintDialog()
    End Sub

    Private Sub DataGridViewPDM_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDM.CellContentClick

    End Sub

    ''' <summary>
    ''' Any mouse movement over the form refreshes current_logintime, but only while
    ''' current_username is non-empty.
    ''' </summary>
    Private Sub FormOperation_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If Not String.IsNullOrEmpty(current_username) Then
            current_logintime = Now
        End If
    End Sub

    Private Sub dataGridViewJDM_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridViewJDM.RowPostPaint
    End Sub

    Private Sub dataGridViewPDM_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridViewPDM.RowPostPaint
    End Sub

    ''' <summary>
    ''' Numbers rows 1, 2, 3 and so on in the "no" column, stopping one short of the last row, the
    ''' same bound the remove loop uses. With four rows, rows 0 to 2 get 1 to 3; with zero or one
    ''' row the loop does not run.
    ''' </summary>
    Private Sub pdm_no()
        Dim i As Integer
        For i = 0 To DataGridViewPDM.Rows.Count - 2
            DataGridViewPDM.Rows(i).Cells("no").Value = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Renumbering on both add and remove keeps the numbers contiguous, so deleting the second of
    ''' three rows turns 1, 2, 3 into 1, 2.
    ''' </summary>
    Private Sub DataGridViewPDM_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridViewPDM.RowsAdded
        pdm_no()
    End Sub

    Private Sub DataGridViewPDM_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridViewPDM.RowsRemoved
        pdm_no()
    End Sub

    ''' <summary>
    ''' Same numbering as pdm_no, on the jno column of the JDM grid.
    ''' </summary>
    Private Sub jdm_no()
        Dim i As Integer
        For i = 0 To DataGridViewJDM.Rows.Count - 2
            DataGridViewJDM.Rows(i).Cells("jno").Value = i + 1
        Next

    End Sub

    Private Sub DataGridViewJDM_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridViewJDM.RowsAdded
        jdm_no()
    End Sub

    Private Sub DataGridViewJDM_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridViewJDM.RowsRemoved
        jdm_no()
    End Sub

    Private Sub ButtonPDMRemove_Click(sender As Object, e As EventArgs) Handles ButtonPDMRemove.Click
        ' remove item(s) from PDM
        Dim havechecked As Boolean = False
        For Each Row As DataGridViewRow In DataGridViewPDM.Rows
            If Row.IsNewRow Then
                Continue For
            End If

            If Row.Cells("checkbox").Value = 1 Then
                havechecked = True
                Exit For
            End If
        Next

        If Not havechecked Then
            log = "OP-0020 : No record is selected."
            logUAL()
            MsgBox(log)
        Else
            Dim ans As Integer
            ans = MsgBox("Are you sure to remove selected record(s)?", MsgBoxStyle.YesNo)
            If ans = vbYes Then
                Dim i As Integer
                ' Walking backwards keeps the remaining indexes valid, because removing row 2
                ' before row 1 does not shift row 1. The file is saved once, after all removals.
                For i = DataGridViewPDM.Rows.Count - 2 To 0 Step -1
                    If DataGridViewPDM.Rows(i).Cells("checkbox").Value Then
                        DataGridViewPDM.Rows.RemoveAt(i)
                    End If
                Next

                PDMsavefile()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same flow as the PDM remove button, on the jcheckbox column, followed by JDMsavefile.
    ''' </summary>
    Private Sub ButtonJDMRemove_Click(sender As Object, e As EventArgs) Handles ButtonJDMRemove.Click
        Dim havechecked As Boolean = False
        For Each Row As DataGridViewRow In DataGridViewJDM.Rows
            If Row.IsNewRow Then
                Continue For
            End If

            If Row.Cells("jcheckbox").Value = 1 Then
                havechecked = True
                Exit For
            End If
        Next

        If Not havechecked Then
            log = "OP-0020 : No record is selected."
            logUAL()
            MsgBox(log)
        Else
            Dim ans As Integer
            ans = MsgBox("Are you sure to remove selected record(s)?", MsgBoxStyle.YesNo)
            If ans = vbYes Then
                Dim i As Integer
                For i = DataGridViewJDM.Rows.Count - 2 To 0 Step -1
                    If DataGridViewJDM.Rows(i).Cells("jcheckbox").Value Then
                        DataGridViewJDM.Rows.RemoveAt(i)
                    End If
                Next

                JDMsavefile()
            End If

        End If
    End Sub

    ''' <summary>
    ''' If the selected cell is in column 0, selection moves to column 2 of that row before the bulk
    ''' update. With no selected cell, Item(0) throws and the Catch skips the move. Every non-new
    ''' row's checkbox cell is then set to 1 or 0 to match the header check box.
    ''' </summary>
    Private Sub CheckBoxPDMSelectAll_Click(sender As Object, e As EventArgs) Handles CheckBoxPDMSelectAll.Click
        Try
            If DataGridViewPDM.SelectedCells.Item(0).ColumnIndex = 0 Then
                DataGridViewPDM.Rows(DataGridViewPDM.SelectedCells.Item(0).RowIndex).Cells(2).Selected = True
            End If
        Catch ex As Exception

        End Try

        For Each Row As DataGridViewRow In DataGridViewPDM.Rows
            If Row.IsNewRow Then
                Continue For
            End If
            Row.Cells("checkbox").Value = IIf(CheckBoxPDMSelectAll.Checked = True, 1, 0)
        Next

    End Sub

    ''' <summary>
    ''' Same as the PDM select-all, on the JDM grid's jcheckbox column.
    ''' </summary>
    Private Sub CheckBoxJDMSelectAll_Click(sender As Object, e As EventArgs) Handles CheckBoxJDMSelectAll.Click
        Try
            If DataGridViewJDM.SelectedCells.Item(0).ColumnIndex = 0 Then
                DataGridViewJDM.Rows(DataGridViewJDM.SelectedCells.Item(0).RowIndex).Cells(2).Selected = True
            End If
        Catch ex As Exception

        End Try

        For Each Row As DataGridViewRow In DataGridViewJDM.Rows
            If Row.IsNewRow Then
                Continue For
            End If
            Row.Cells("jcheckbox").Value = IIf(CheckBoxJDMSelectAll.Checked = True, 1, 0)
        Next

    End Sub

    ''' <summary>
    ''' On every repaint, centres the 18-pixel select-all box on the header cell of column 0. X
    ''' works out to rect.X + (width - 18) / 2 + 1, so a header at X 0 that is 40 wide puts the box
    ''' at 12. When the column is scrolled out of view the display rectangle is empty, X becomes -8
    ''' and the box is hidden.
    ''' </summary>
    Private Sub DataGridViewJDM_Paint(sender As Object, e As PaintEventArgs) Handles DataGridViewJDM.Paint

        ' Get the location within the first column header...
        Dim startpoint As Point
        Dim rect As Rectangle
        rect = DataGridViewJDM.GetCellDisplayRectangle(0, -1, True)
        startpoint.X = CInt((rect.Location.X + rect.Location.X + rect.Width - 18) / 2 + 1)
        startpoint.Y = CInt((rect.Location.Y + rect.Location.Y + rect.Height - 18) / 2 + 1)
        CheckBoxJDMSelectAll.Location = startpoint

        If startpoint.X < 0 Or startpoint.Y < 0 Then
            CheckBoxJDMSelectAll.Visible = False
        Else
            CheckBoxJDMSelectAll.Visible = True
        End If


    End Sub

    ''' <summary>
    ''' Same centring, for the PDM header check box.
    ''' </summary>
    Private Sub DataGridViewPDM_Paint(sender As Object, e As PaintEventArgs) Handles DataGridViewPDM.Paint
        ' Get the location within the first column header...
        Dim startpoint As Point
        Dim rect As Rectangle
        rect = DataGridViewPDM.GetCellDisplayRectangle(0, -1, True)
        startpoint.X = CInt((rect.Location.X + rect.Location.X + rect.Width - 18) / 2 + 1)
        startpoint.Y = CInt((rect.Location.Y + rect.Location.Y + rect.Height - 18) / 2 + 1)
        CheckBoxPDMSelectAll.Location = startpoint

        If startpoint.X < 0 Or startpoint.Y < 0 Then
            CheckBoxPDMSelectAll.Visible = False
        Else
            CheckBoxPDMSelectAll.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Entering a cell counts as activity, like moving the mouse over the form.
    ''' </summary>
    Private Sub DataGridViewJDM_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDM.CellEnter
        If Not String.IsNullOrEmpty(current_username) Then
            current_logintime = Now
        End If
    End Sub

    Private Sub DataGridViewPDM_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDM.CellEnter
        If Not String.IsNullOrEmpty(current_username) Then
            current_logintime = Now
        End If
    End Sub

    ''' <summary>
    ''' Lays out the method panel from its width on each paint. midpanel is half the space left
    ''' beside Label52, so width 900 and label 300 give 300. Label52 and ButtonMDGiro then sit at X
    ''' 200, ButtonMDJompay at 445 and ButtonMDmgeb at 310. Their heights are 140, 180, 180 and 350
    ''' below LabelCompany.
    ''' </summary>
    Private Sub PanelMDPaymentMethod_Paint(sender As Object, e As PaintEventArgs) Handles PanelMDPaymentMethod.Paint
        Dim location As New Point
        Dim midpanel As Long = 0.0
        Dim width As Long = PanelMDPaymentMethod.Size.Width
        midpanel = 0

        ' Assigning the Double quotient to a Long rounds it half to even, so a difference of 301
        ' gives 150.
        midpanel = (width - Label52.Width) / 2


        location.Y = LabelCompany.Location.Y + 140
        location.X = CInt(midpanel - 100)
        Label52.Location = location

        location = New Point
        location.Y = LabelCompany.Location.Y + 180
        location.X = CInt(midpanel - 100)
        ButtonMDGiro.Location = location

        location = New Point
        location.Y = LabelCompany.Location.Y + 180
        location.X = CInt(midpanel - 100 + 245)
        ButtonMDJompay.Location = location

        location = New Point
        location.Y = LabelCompany.Location.Y + 350
        location.X = CInt(midpanel - 100 + 110)
        ButtonMDmgeb.Location = location

    End Sub

    Private Sub CheckBoxJDMSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxJDMSelectAll.CheckedChanged
    End Sub

    Private Sub CheckBoxJDMSelectAll_MouseHover(sender As Object, e As EventArgs) Handles CheckBoxJDMSelectAll.MouseHover
        _ToolTip.Show("Select All", CheckBoxJDMSelectAll)
    End Sub

    Private Sub CheckBoxPDMSelectAll_MouseHover(sender As Object, e As EventArgs) Handles CheckBoxPDMSelectAll.MouseHover
        _ToolTip.Show("Select All", CheckBoxPDMSelectAll)
    End Sub

    ''' <summary>
    ''' Highlights the chosen tab, colours the other three SteelBlue, then loads its page. The first
    ''' string fr.ReadFile returns for root and the file name, with every "Times New Roman" swapped
    ''' for "Microsoft Sans Serif", becomes the browser's DocumentText.
    ''' </summary>
    Private Sub ButtonTCMMPC_Click(sender As Object, e As EventArgs) Handles ButtonTCMMPC.Click
        ButtonTCMMPC.BackColor = Color.MidnightBlue
        ButtonTCGIRO.BackColor = Color.SteelBlue
        ButtonTCJOMPAY.BackColor = Color.SteelBlue
        ButtonTCMGEB.BackColor = Color.SteelBlue

        ' Any exception from the read or from indexing an empty result leaves the browser showing
        ' its previous page.
        Try
            Dim arrHTML As String()
            arrHTML = fr.ReadFile(root & "MMPCtc.html")
            Dim strHTML As String = arrHTML(0)
            WebBrowserTC.DocumentText = Replace(strHTML, "Times New Roman", "Microsoft Sans Serif")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the MMPC tab, for GIROtc.html.
    ''' </summary>
    Private Sub ButtonTCGIRO_Click(sender As Object, e As EventArgs) Handles ButtonTCGIRO.Click
        ButtonTCMMPC.BackColor = Color.SteelBlue
        ButtonTCGIRO.BackColor = Color.MidnightBlue
        ButtonTCJOMPAY.BackColor = Color.SteelBlue
        ButtonTCMGEB.BackColor = Color.SteelBlue

        Try
            Dim arrHTML As String()
            arrHTML = fr.ReadFile(root & "GIROtc.html")
            Dim strHTML As String = arrHTML(0)
            WebBrowserTC.DocumentText = Replace(strHTML, "Times New Roman", "Microsoft Sans Serif")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps, for JomPAYtc.html.
    ''' </summary>
    Private Sub ButtonTCJOMPAY_Click(sender As Object, e As EventArgs) Handles ButtonTCJOMPAY.Click
        ButtonTCMMPC.BackColor = Color.SteelBlue
        ButtonTCGIRO.BackColor = Color.SteelBlue
        ButtonTCJOMPAY.BackColor = Color.MidnightBlue
        ButtonTCMGEB.BackColor = Color.SteelBlue

        Try
            Dim arrHTML As String()
            arrHTML = fr.ReadFile(root & "JomPAYtc.html")
            Dim strHTML As String = arrHTML(0)
            WebBrowserTC.DocumentText = Replace(strHTML, "Times New Roman", "Microsoft Sans Serif")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Highlights the MGEB tab, then loads its page with the same steps as the other tabs.
    ''' </summary>
    Private Sub ButtonTCMGEB_Click(sender As Object, e As EventArgs) Handles ButtonTCMGEB.Click
        ButtonTCMMPC.BackColor = Color.SteelBlue
        ButtonTCGIRO.BackColor = Color.SteelBlue
        ButtonTCJOMPAY.BackColor = Color.SteelBlue
        ButtonTCMGEB.BackColor = Color.MidnightBlue

        Try
            Dim arrHTML As String()
            ' This button loads the same file as the RALMELIX button.
            arrHTML = fr.ReadFile(root & "MMPCtc.html")
            Dim strHTML As String = arrHTML(0)
            WebBrowserTC.DocumentText = Replace(strHTML, "Times New Roman", "Microsoft Sans Serif")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Places the four tab buttons 125 pixels apart around the panel's centre, at midpanel -205,
    ''' -80, +45 and +170, and keeps each button's height. A width of 800 gives X 195, 320, 445 and
    ''' 570.
    ''' </summary>
    Private Sub PanelTC_Paint(sender As Object, e As PaintEventArgs) Handles PanelTC.Paint
        Dim location As New Point
        Dim midpanel As Long = 0.0
        Dim width As Long = PanelTC.Size.Width
        midpanel = 0

        midpanel = width / 2

        location = New Point
        location.Y = ButtonTCMMPC.Location.Y
        location.X = CInt(midpanel - 205)
        ButtonTCMMPC.Location = location

        location = New Point
        location.Y = ButtonTCGIRO.Location.Y
        location.X = CInt(midpanel - 80)
        ButtonTCGIRO.Location = location

        location = New Point
        location.Y = ButtonTCJOMPAY.Location.Y
        location.X = CInt(midpanel + 45)
        ButtonTCJOMPAY.Location = location

        location = New Point
        location.Y = ButtonTCMGEB.Location.Y
        location.X = CInt(midpanel + 170)
        ButtonTCMGEB.Location = location
    End Sub

    'data grid view textbox
    Private Sub TextBoxJDMtitle_LostFocus(sender As Object, e As EventArgs) Handles TextBoxJDMtitle.LostFocus
        ' Leaving the title box saves the JDM draft, as leaving the rrp and opd boxes below does.
        JDMsavefile()
    End Sub
    Private Sub TextBoxJDMrrp_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMrrp.MouseEnter
        _ToolTip.Show("Payer Reference" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field", TextBoxJDMrrp)
    End Sub

    Private Sub TextBoxJDMrrp_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMrrp.MouseLeave
        _ToolTip.Hide(TextBoxJDMrrp)
    End Sub

    ''' <summary>
    ''' Setting e.Handled drops the keystroke when the character is in sSpecialChars or when
    ''' hasWildCharacters reports it; b tells that function whether the key is a control character.
    ''' For example, typing "@" is discarded.
    ''' </summary>
    Private Sub TextBoxJDMrrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJDMrrp.KeyPress
        Dim sSpecialChars As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim bContainsSpecialChar As Boolean = sSpecialChars.Contains(e.KeyChar)
        Dim s As String = e.KeyChar.ToString
        Dim b As Boolean = Char.IsControl(e.KeyChar)
        If bContainsSpecialChar Or hasWildCharacters(s, b) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJDMrrp_LostFocus(sender As Object, e As EventArgs) Handles TextBoxJDMrrp.LostFocus
        JDMsavefile()
    End Sub

    Private Sub TextBoxJDMopd_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMopd.MouseEnter
        _ToolTip.Show("Payer Other Payment Details" & vbCrLf & "Maxlength: 20" & vbCrLf & "Optional Field", TextBoxJDMopd)
    End Sub

    Private Sub TextBoxJDMopd_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMopd.MouseLeave
        _ToolTip.Hide(TextBoxJDMopd)
    End Sub

    ''' <summary>
    ''' Same character filter as the rrp box.
    ''' </summary>
    Private Sub TextBoxJDMopd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxJDMopd.KeyPress
        Dim sSpecialChars As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim bContainsSpecialChar As Boolean = sSpecialChars.Contains(e.KeyChar)
        Dim s As String = e.KeyChar.ToString
        Dim b As Boolean = Char.IsControl(e.KeyChar)
        If bContainsSpecialChar Or hasWildCharacters(s, b) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxJDMopd_LostFocus(sender As Object, e As EventArgs) Handles TextBoxJDMopd.LostFocus
        JDMsavefile()
    End Sub

    ''' <summary>
    ''' Same save-on-leave, for the PDM title and rrp boxes, via PDMsavefile.
    ''' </summary>
    Private Sub TextBoxPDMtitle_LostFocus(sender As Object, e As EventArgs) Handles TextBoxPDMtitle.LostFocus
        PDMsavefile()
    End Sub
    Private Sub TextBoxPDMrrp_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxPDMrrp.MouseEnter
        _ToolTip.Show("Payer Reference" & vbCrLf & "Maxlength: 20" & vbCrLf & "Mandatory Field", TextBoxPDMrrp)
    End Sub

    Private Sub TextBoxPDMrrp_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxPDMrrp.MouseLeave
        _ToolTip.Hide(TextBoxPDMrrp)
    End Sub

    ''' <summary>
    ''' Same character filter as the JDM boxes.
    ''' </summary>
    Private Sub TextBoxPDMrrp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxPDMrrp.KeyPress
        Dim sSpecialChars As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim bContainsSpecialChar As Boolean = sSpecialChars.Contains(e.KeyChar)
        Dim s As String = e.KeyChar.ToString
        Dim b As Boolean = Char.IsControl(e.KeyChar)
        If bContainsSpecialChar Or hasWildCharacters(s, b) = True Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxPDMrrp_LostFocus(sender As Object, e As EventArgs) Handles TextBoxPDMrrp.LostFocus
        PDMsavefile()
    End Sub

End Class
