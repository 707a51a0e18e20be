' Keeps each user's saved payment favourites for four payment types, shows them as an HTML table
' in WebBrowserMGEBF, and handles the delete, bulk-delete and edit actions raised from that page.
' The payment-type combo box drives everything: its index chooses the file-name part (TT, InHouse,
' Rentas or Giro) and, in the list, the record key used for the beneficiary name.
' LoadMgebFFavourite passes each line of the favourite file through fr.ReadRecord, applies the
' four filter text boxes and writes the page. The action handlers find a record by its "id"
' through fw.SeekRecord, act on it, then redraw the list and call LoadGridMGeBFavourite. The file
' also holds small grid handlers that switch the MDM preview button on or off and round edited
' amount cells to two decimals.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

#Region "mgeb functions"

    ''' <summary>
    ''' Rebuilds the whole favourites page for the selected payment type. It is called again after
    ''' every change, so the page always reflects the current file and filter boxes.
    ''' </summary>
    Private Sub LoadMgebFFavourite()
        Dim rows_visible As New List(Of String)
        ' enc_special holds current_special while the file is read and is reset to "" just before
        ' the page is written.
        enc_special = current_special

        Dim displayed As Boolean

        ' With no payment type selected there is no file to read, so the browser is shown a blank
        ' document instead.
        If ComboBoxMGEBFPaymentType.SelectedIndex < 0 Then
            WebBrowserMGEBF.Navigate("about:blank")
            ' Opening a new document after navigating to about:blank gives Document.Write a page
            ' to write into.
            WebBrowserMGEBF.Document.OpenNew(False)
            WebBrowserMGEBF.Document.Write("")
            WebBrowserMGEBF.Refresh()
            Exit Sub
        End If

        Dim ttx As New ObjMgebTT
        Dim ren As New ObjMgebRentas
        Dim inhouse As New ObjMgebInHouse
        Dim giro As New ObjMgebGiro

        Dim pytp As String = ""
        Dim ll As Boolean = True

        Dim pytx As String = ""
        Dim ben As String = ""


        ' Index map: 0 is TT, 1 is InHouse, 2 is Rentas and 3 is Giro. pytp forms the file name,
        ' pytx is the text shown in the Payment Type column, and ben is the record key shown as
        ' Beneficiary Name (34 for InHouse, 35 for TT and Giro, 41 for Rentas).
        If ComboBoxMGEBFPaymentType.SelectedIndex = 0 Then
            pytp = "TT"
            pytx = "TT"
            ttx.init()
            ben = "35"

        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 2 Then
            pytp = "Rentas"
            pytx = "Rentas"
            ren.init()
            ben = "41"

        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 1 Then
            pytp = "InHouse"
            pytx = "INHOUSE"
            inhouse.init()
            ben = "34"

        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 3 Then
            pytp = "Giro"
            pytx = "Giro"
            giro.init()
            ben = "35"


        End If

        Dim favoritefile As String = root & "system\" & current_username & "_" & pytp & "_mgebfavourite.crt"
        rows_visible.AddRange(fr.ReadFile(favoritefile))

        Dim count As Integer = 0

        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"

        Dim istitle As Boolean = True

        Dim t As Integer = 0
        Dim temp As Dictionary(Of String, String)

        ' t counts every line, blank ones included, while count counts only non-blank records. If
        ' the lines are "", A, B, then A gets number 2 and checkbox2, with count 1, and B gets
        ' number 3 and checkbox3, with count 2.
        For Each dr As String In rows_visible.ToArray()
            t = t + 1

            If dr = "" Then
                Continue For
            End If
            temp = fr.ReadRecord(dr)

            ' The header is written once, just before the first non-blank record. Its shape
            ' depends on whether the user holds the CheckBoxMFMae permission.
            If istitle Then
                If current_permission.Contains("CheckBoxMFMae") Then
                    ' The c_all script copies the select-all state to every checkbox with an id
                    ' from checkbox1 upward. Row checkboxes carry these ids, using t as their
                    ' number.
                    html = html & "<script>function c_all() {   for(var i = 1; i < 10000; i++) {       if(document.getElementById('checkbox'+i)) {           document.getElementById('checkbox'+i).checked=document.getElementById('checkboxselectall').checked;       }   }}</script>" &
                "<table width='100%' cellpadding='3'>" &
                "<tr><td style='background-color:#333333;color:#fff' colspan='6'><b>Manage Favourite</b></td></tr>" &
                "<tr><td style='background-color:#99aaff;color:#fff' colspan='6'><input type='button' id='addmgebfavouriteinbulk' value='Add Favourite In Bulk' style='background-color:#002266;color:#fff' /> <input type='button' id='deletemgebfavourite' value='Delete Favourite' style='background-color:#003388;color:#fff' /> &nbsp; </td></tr>" &
                "</table>" &
                "<div>&nbsp;</div>" &
                "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
                "<tr><td><input type='checkbox' id='checkboxselectall' onclick='c_all()' /></td><td><b>No.</b></td><td><b>Debit Account No</b></td><td><b>Payment Type</b></td><td><b>Beneficiary Name</b></td><td><b>Beneficiary Account</b></td><td><b>Remittance Currency</b></td><td><b>Action</b></td></tr>"
                Else
                    html = html & "" &
               "<table width='100%' cellpadding='3'>" &
               "<tr><td style='background-color:#333333;color:#fff' colspan='6'><b>Manage Favourite</b></td></tr>" &
               "</table>" &
               "<div>&nbsp;</div>" &
               "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
               "<tr><td><b>No.</b></td><td><b>Debit Account No</b></td><td><b>Payment Type</b></td><td><b>Beneficiary Name</b></td><td><b>Beneficiary Account</b></td><td><b>Remittance Currency</b></td><td><b>Action</b></td></tr>"
                End If
                istitle = False
            End If
            count = count + 1

            ' Every non-empty filter box must match for a row to be shown. Each match is a
            ' trimmed, case-insensitive substring test, so "12" matches a debit account of
            ' "001234".
            ll = True
            If Not String.IsNullOrEmpty(TextBoxMGEBFdan.Text.Trim()) Then
                If Not temp("4").ToUpper.Contains(TextBoxMGEBFdan.Text.Trim().ToUpper()) Then
                    ll = False
                End If
            End If
            If Not String.IsNullOrEmpty(TextBoxMGEBFbn.Text.Trim()) Then
                ' The beneficiary filter tests the type-specific key chosen in ben, not a fixed
                ' key.
                If Not temp(ben).ToUpper.Contains(TextBoxMGEBFbn.Text.Trim().ToUpper()) Then
                    ll = False
                End If
            End If
            If Not String.IsNullOrEmpty(TextBoxMGEBFba.Text.Trim()) Then
                If Not temp("32").ToUpper.Contains(TextBoxMGEBFba.Text.Trim().ToUpper()) Then
                    ll = False
                End If
            End If
            If Not String.IsNullOrEmpty(TextBoxMGEBFrc.Text.Trim()) Then
                If Not temp("5").ToUpper.Contains(TextBoxMGEBFrc.Text.Trim().ToUpper()) Then
                    ll = False
                End If
            End If
            If ll Then
                ' Rows get a checkbox and Update/Delete buttons only with the CheckBoxMFae
                ' permission. The buttons' names end with the HTML-encoded record id, and that
                ' suffix is how the click handlers find the record.
                If current_permission.Contains("CheckBoxMFae") Then
                    html = html & "<tr><td><input type='checkbox' id='checkbox" & t & "' value='" & System.Net.WebUtility.HtmlEncode(temp("id")) & "' /></td>" &
            "<td>" & t & "</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("4")) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & pytx & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp(ben)) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("32")) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("5")) & "&nbsp;</td>" &
            "<td>" &
                "<input type='button' name='updatemgebfavourite" & System.Net.WebUtility.HtmlEncode(temp("id")) & "' id='updatemgebfavourite" & count & "' value='Update Favourite' style='background-color:#003388;color:#fff' /> " &
                "<input type='button' name='deletemgebfavourite" & System.Net.WebUtility.HtmlEncode(temp("id")) & "' id='deletemgebfavourite" & count & "' value='Delete' style='background-color:#883300;color:#fff' />" &
            "</td></tr>"
                Else
                    ' Without CheckBoxMFae the row has no checkbox and shows "-" in the Action
                    ' column, so no row actions are available.
                    html = html & "<tr><td>" & t & "</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("4")) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & pytx & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp(ben)) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("32")) & "&nbsp;</td>" &
            "<td style='word-wrap: break-word;'>" & System.Net.WebUtility.HtmlEncode(temp("5")) & "&nbsp;</td>" &
            "<td>-</td></tr>"

                End If
            End If

            ' This is set for any non-blank record, even one the filters hid. The empty-state page
            ' below therefore appears only when the file yields no non-blank line.
            displayed = True
        Next

        If Not displayed Then
            If current_permission.Contains("CheckBoxMFae") Then
                ' The whole html string is replaced rather than appended to, because no header has
                ' been written yet. The Add Favourite in Bulk button is offered even when the list
                ' is empty.
                html = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>" &
            "<table width='100%' cellpadding='3'>" &
            "<tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr>" &
            "<tr><td style='background-color:#99aaff;color:#fff' colspan='3'><input type='button' id='addmgebfavouriteinbulk' value='Add Favourite in Bulk' style='background-color:#003388;color:#fff' /></td></tr>" &
            "</table>" &
            "<div>&nbsp;</div>" &
            "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
            "<tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            Else
                html = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>" &
           "<table width='100%' cellpadding='3'>" &
           "<tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr>" &
           "</table>" &
           "<div>&nbsp;</div>" &
           "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
           "<tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            End If
        End If

        ' This closes the bordered table, which both the record branch and the empty branch leave
        ' open.
        html = html & "</table></body></html>"
        enc_special = ""
        WebBrowserMGEBF.Navigate("about:blank")
        WebBrowserMGEBF.Document.OpenNew(False)
        WebBrowserMGEBF.Document.Write(html)
        ' Setting the title to the current tick count gives each rendering a different document
        ' title.
        WebBrowserMGEBF.Document.Title = CStr(DateTime.Now.Ticks)
        WebBrowserMGEBF.Refresh()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Shows the bulk dialog modally and, after it closes, refreshes only the grid through
    ''' LoadGridMGeBFavourite. The HTML list is not rebuilt here.
    ''' </summary>
    Sub BulkMgebFavourites()

        FormBulkMgebFavourite.ShowDialog(Me)
        LoadGridMGeBFavourite()

    End Sub
    ''' <summary>
    ''' Removes the single record whose Delete button was clicked, after the user confirms.
    ''' </summary>
    Private Sub DeleteMgebFavourite(sender As Object, e As HtmlElementEventArgs)
        Dim element As HtmlElement = CType(sender, HtmlElement)

        enc_special = current_special

        Dim applicationtype As String = ""
        ' This must use the same index-to-type map as LoadMgebFFavourite, or it would look in
        ' another type's file.
        If ComboBoxMGEBFPaymentType.SelectedIndex = 0 Then
            applicationtype = "TT"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 2 Then
            applicationtype = "Rentas"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 1 Then
            applicationtype = "InHouse"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 3 Then
            applicationtype = "Giro"
        End If

        Dim favoritefile As String = root & "system\" & current_username & "_" & applicationtype & "_mgebfavourite.crt"

        ' The element name is "deletemgebfavourite" followed by the encoded id, so removing the
        ' prefix gives the id. A button named deletemgebfavourite17 gives the id "17".
        Dim rec As String = CStr(fw.SeekRecord(favoritefile, "id", element.Name.Replace("deletemgebfavourite", "")))
        Dim temp As Dictionary(Of String, String) = fr.ReadRecord(rec)
        Try
            ' The confirmation shows the debit account (key 4) and the beneficiary account (key
            ' 32). Choosing No leaves the file unchanged, but the page is still reloaded below.
            If MsgBox("Are you sure to remove " & temp("4") & " - " & temp("32"), MsgBoxStyle.YesNo, "Remove Favourite") = MsgBoxResult.Yes Then

                ' The record is looked up again right before deletion, and that lookup result is
                ' what fw.DeleteRecord receives.
                Dim rec_to_delete As String = CStr(fw.SeekRecord(favoritefile, "id", element.Name.Replace("deletemgebfavourite", "")))
                fw.DeleteRecord(favoritefile, rec_to_delete)
                MsgBox("Favourite successfully deleted.")
            End If
        Catch ex As Exception
            ' Any exception from the prompt, the lookup or the delete is reported with this fixed
            ' message and logged through logUAL.
            log = "OP-0000 : Favourite deleted, record not found."
            MsgBox(log)
            logUAL()
        End Try

        enc_special = ""
        ' The list and the grid are both reloaded whether the record was deleted, kept or not
        ' found.
        LoadMgebFFavourite()
        LoadGridMGeBFavourite()

        Exit Sub

    End Sub
    ''' <summary>
    ''' Deletes every checked row. It first makes sure at least one checkbox is checked, then asks
    ''' for confirmation once for the whole set.
    ''' </summary>
    Private Sub DeleteMgebFavourites(sender As Object, e As HtmlElementEventArgs)
        Dim element As HtmlElement = CType(sender, HtmlElement)

        enc_special = current_special
        Dim haschecked As Boolean = False
        ' The scan covers checkbox1 to checkbox10000, the range that row numbers t can produce.
        ' Missing ids are skipped, and the loop stops at the first checked box.
        For j As Integer = 1 To 10000
            If WebBrowserMGEBF.Document.GetElementById("checkbox" & j) IsNot Nothing Then
                ' GetAttribute returns the checked state as text, and CBool turns it into a
                ' Boolean.
                If CBool(WebBrowserMGEBF.Document.GetElementById("checkbox" & j).GetAttribute("checked")) Then
                    haschecked = True
                    Exit For
                End If
            End If
        Next

        If Not haschecked Then
            MsgBox("Please select a record to remove.")
            Exit Sub
        End If
        ' Choosing No leaves the file unchanged and does not reload the page.
        If (MsgBox("Are you sure to remove selected record(s)?", MsgBoxStyle.YesNo, "Remove Favourite") = MsgBoxResult.No) Then
            enc_special = ""
            Exit Sub
        End If


        Dim applicationtype As String = ""
        If ComboBoxMGEBFPaymentType.SelectedIndex = 0 Then
            applicationtype = "TT"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 2 Then
            applicationtype = "Rentas"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 1 Then
            applicationtype = "InHouse"
        ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 3 Then
            applicationtype = "Giro"
        End If

        Dim favoritefile As String = root & "system\" & current_username & "_" & applicationtype & "_mgebfavourite.crt"

        Dim rec As String = ""

        ' The second pass deletes the records one at a time. The id is taken from the checkbox's
        ' value attribute, which holds the record id written into the page.
        For j As Integer = 1 To 10000
            If WebBrowserMGEBF.Document.GetElementById("checkbox" & j) IsNot Nothing Then
                If CBool(WebBrowserMGEBF.Document.GetElementById("checkbox" & j).GetAttribute("checked")) Then
                    rec = CStr(fw.SeekRecord(favoritefile, "id", WebBrowserMGEBF.Document.GetElementById("checkbox" & j).GetAttribute("value")))
                    Dim temp As Dictionary(Of String, String) = fr.ReadRecord(rec)
                    ' Each deletion has its own Try. A record that fails shows the message, is
                    ' logged, and does not stop the loop from reaching later boxes.
                    Try
                        Dim rec_to_delete As String = CStr(fw.SeekRecord(favoritefile, "id", WebBrowserMGEBF.Document.GetElementById("checkbox" & j).GetAttribute("value")))
                        fw.DeleteRecord(favoritefile, rec_to_delete)

                    Catch ex As Exception
                        log = "OP-0000 : Favourite deleted, record not found."
                        MsgBox(log)
                        logUAL()
                    End Try

                End If
            End If
        Next

        enc_special = ""
        ' The success message and the reload happen after the loop, whatever the outcome of each
        ' individual delete.
        MsgBox("Favourites successfully deleted.")
        LoadMgebFFavourite()
        LoadGridMGeBFavourite()

    End Sub
    ''' <summary>
    ''' Opens FormMgebFavourite on a one-row table holding the record's editable fields. Any
    ''' exception, such as a field key missing from the record, is shown, and the list is still
    ''' reloaded below.
    ''' </summary>
    Private Sub updateMgebFavourite(sender As Object, e As HtmlElementEventArgs)

        Try

            Dim element As HtmlElement = CType(sender, HtmlElement)

            enc_special = current_special

            Dim applicationtype As String = ""
            If ComboBoxMGEBFPaymentType.SelectedIndex = 0 Then
                applicationtype = "TT"
            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 2 Then
                applicationtype = "Rentas"
            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 1 Then
                applicationtype = "InHouse"
            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 3 Then
                applicationtype = "Giro"
            End If

            Dim favoritefile As String = root & "system\" & current_username & "_" & applicationtype & "_mgebfavourite.crt"

            Dim rec As String = CStr(fw.SeekRecord(root & "system\" & current_username & "_" & applicationtype & "_mgebfavourite.crt", "id", element.Name.Replace("updatemgebfavourite", "")))
            Dim temp As Dictionary(Of String, String) = fr.ReadRecord(rec)

            Dim values As New Dictionary(Of String, String)
            Dim dt As New DataTable

            ' For the selected type, every field whose definition is not systemauto becomes a
            ' column named after the field. Required fields get " *" added to the name, so the
            ' editor shows which ones must be filled.
            If ComboBoxMGEBFPaymentType.SelectedIndex = 0 Then
                Dim mg As New ObjMgebTT
                mg.init()

                For Each key In mg.dic.Keys
                    If Not mg.dic(key).systemauto Then
                        If mg.dic(key).required Then
                            dt.Columns.Add(mg.dic(key).name & " *")
                        Else
                            dt.Columns.Add(mg.dic(key).name)
                        End If

                        ' The value is added in the same loop step as its column. This keeps
                        ' values.Values in column order for the single row added below.
                        values.Add(CStr(key), temp(CStr(key)))
                    End If
                Next

            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 2 Then
                Dim mg As New ObjMgebRentas
                mg.init()

                For Each key In mg.dic.Keys
                    If Not mg.dic(key).systemauto Then
                        If mg.dic(key).required Then
                            dt.Columns.Add(mg.dic(key).name & " *")
                        Else
                            dt.Columns.Add(mg.dic(key).name)
                        End If

                        values.Add(CStr(key), temp(CStr(key)))
                    End If
                Next

            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 1 Then
                Dim mg As New ObjMgebInHouse
                mg.init()

                For Each key In mg.dic.Keys
                    If Not mg.dic(key).systemauto Then
                        If mg.dic(key).required Then
                            dt.Columns.Add(mg.dic(key).name & " *")
                        Else
                            dt.Columns.Add(mg.dic(key).name)
                        End If
                        values.Add(CStr(key), temp(CStr(key)))
                    End If
                Next

            ElseIf ComboBoxMGEBFPaymentType.SelectedIndex = 3 Then
                Dim mg As New ObjMgebGiro
                mg.init()

                For Each key In mg.dic.Keys
                    If Not mg.dic(key).systemauto Then
                        If mg.dic(key).required Then
                            dt.Columns.Add(mg.dic(key).name & " *")
                        Else
                            dt.Columns.Add(mg.dic(key).name)
                        End If
                        values.Add(CStr(key), temp(CStr(key)))
                    End If
                Next
            End If

            FormMgebFavourite.DataGridView1.ScrollBars = ScrollBars.None
            FormMgebFavourite.DataGridView1.PerformLayout()

            ' The single row holds the record's current values, one for each editable column.
            dt.Rows.Add(values.Values.ToArray)
            FormMgebFavourite.DataGridView1.PerformLayout()
            ' oid and fileprefix tell the editor which record to change and in which type's file.
            FormMgebFavourite.oid = temp("id")
            FormMgebFavourite.fileprefix = applicationtype

            FormMgebFavourite.loaddata(dt)

            FormMgebFavourite.DataGridView1.PerformLayout()

            enc_special = ""
            ' The window title shows the record id taken from the button name.
            FormMgebFavourite.Text = "Edit Favourite - " & element.Name.Replace("updatemgebfavourite", "")
            ' ShowDialog blocks until the editor closes, so the reloads that follow see any saved
            ' change.
            FormMgebFavourite.ShowDialog()
            Application.DoEvents()

            LoadGridMGeBFavourite()

        Catch ex As Exception
            ' enc_special is also reset on failure, because the normal reset above is skipped when
            ' an exception occurs.
            enc_special = ""
            MsgBox(ex.Message)
        End Try

        ' The list is rebuilt after the Try whether the edit succeeded or failed.
        LoadMgebFFavourite()
        LoadGridMGeBFavourite()
        Application.DoEvents()
        Exit Sub

    End Sub

#End Region

#Region "monitor"

    Private Sub DataGridViewMDM_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewMDM.CellContentClick

    End Sub
    Private Sub FolderBrowserDialogFO_HelpRequest(sender As Object, e As System.EventArgs) Handles FolderBrowserDialogFO.HelpRequest

    End Sub
    ''' <summary>
    ''' The filter boxes are read only while the page is built, so the list must be rebuilt to apply
    ''' new filter text.
    ''' </summary>
    Private Sub ButtonMGEBFFilter_Click(sender As System.Object, e As System.EventArgs) Handles ButtonMGEBFFilter.Click

        LoadMgebFFavourite()
    End Sub

    Private Sub LabelJDMCP_Click(sender As Object, e As System.EventArgs) Handles LabelJDMCP.Click
        ' The label is highlighted after the panel switch, so its MidnightBlue colour marks JDMCP
        ' as the current section.
        SelectPanel(PanelJDMCP)
        LabelJDMCP.BackColor = Color.MidnightBlue
    End Sub

    Private Sub ComboBoxMGEBFPaymentType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxMGEBFPaymentType.SelectedIndexChanged

        ' A new payment type means a different file and a different beneficiary key, so the page
        ' is rebuilt.
        LoadMgebFFavourite()

    End Sub


#End Region

    ''' <summary>
    ''' Rows(0) being the new-row placeholder means the grid holds no data rows, so preview is
    ''' disabled. An empty Rows collection throws and is ignored. Mono raises no RowsAdded for the
    ''' rows its table adds (typed or filled from a favourite), only UserAddedRow.
    ''' </summary>
    Private Sub DataGridViewMDM_RowsAdded(sender As Object, e As System.EventArgs) Handles DataGridViewMDM.RowsAdded, DataGridViewMDM.UserAddedRow
        Try
            ' Gray marks the preview button as disabled and MidnightBlue marks it as enabled. The
            ' pairing matches the removal handler below.
            If DataGridViewMDM.Rows(0).IsNewRow Then
                ButtonMDMpreview.Enabled = False
                ButtonMDMpreview.BackColor = Color.Gray
            Else
                ButtonMDMpreview.Enabled = True
                ButtonMDMpreview.BackColor = Color.MidnightBlue
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removing rows can only leave the grid with fewer data rows, so this handler can only disable
    ''' preview and never enables it.
    ''' </summary>
    Private Sub DataGridViewMDM_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridViewMDM.RowsRemoved
        Try
            If DataGridViewMDM.Rows(0).IsNewRow Then
                ButtonMDMpreview.Enabled = False
                ButtonMDMpreview.BackColor = Color.Gray
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridViewMDM_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridViewMDM.DataError
        ' Setting ThrowException to False stops a cell formatting or parsing error from being
        ' thrown. The bad value is otherwise ignored.
        e.ThrowException = False
    End Sub

    Private Sub DataGridViewMDM_CellContextMenuStripNeeded(sender As Object, e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles DataGridViewMDM.CellContextMenuStripNeeded

    End Sub

    ''' <summary>
    ''' Column 2 is reformatted when editing ends. Text is parsed with CDbl and written back with
    ''' two decimals and no digit grouping, so "1234.5" becomes "1234.50".
    ''' </summary>
    Private Sub DataGridViewPDMCP_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewPDMCP.CellEndEdit

        If e.ColumnIndex = 2 Then
            Dim s As String = CStr(DataGridViewPDMCP.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            Try
                Dim d As Double = CDbl(s)
                ' Text that CDbl cannot parse throws inside the Try and is left in the cell
                ' exactly as typed.
                DataGridViewPDMCP.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(d, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' This handler repeats the PDMCP rule for the JDMCP grid: column 2 gets two decimals without
    ''' grouping, and text that cannot be parsed stays as typed.
    ''' </summary>
    Private Sub DataGridViewJDMCP_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewJDMCP.CellEndEdit

        If e.ColumnIndex = 2 Then
            Dim s As String = CStr(DataGridViewJDMCP.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            Try
                Dim d As Double = CDbl(s)
                DataGridViewJDMCP.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatNumber(d, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Catch ex As Exception

            End Try
        End If

    End Sub


End Class
