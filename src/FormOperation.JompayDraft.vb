' Manages the JomPAY draft panel, where each DataGridViewJDM row is one biller payment and the JDM
' text boxes show the selected row. Edits and favourite picks go into the grid, and JDMsavefile
' then writes the whole grid to a per-user, per-value-date .dat file under datajom\, which
' JDMloadfile reads back. JDMformnomove is True while code fills the form from the grid, so
' TextBoxJDMbc_TextChanged does not add rows during that fill. The favourite handlers look up
' display text in options_jfavourite and options_mgebfavourite, which only LoadGridJFavourite and
' LoadGridMGeBFavourite fill, so those loaders must run first. enc_special is set to
' current_special around file reads and writes and set back to "" afterwards.
#Region "Imports"

Imports System.IO
Imports Ionic.Zip
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Security.Cryptography

#End Region

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

#Region "JDM"

    ''' <summary>
    ''' Copies the chosen JomPAY favourite into the selected grid row and the text boxes, then
    ''' saves. Choosing "blank" deletes the selected saved row instead.
    ''' </summary>
    Private Sub ComboBoxJDMFavourite_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxJDMFavourite.SelectedIndexChanged

        Try
            Dim colindex As Integer = 0
            Dim rowindex As Integer = 0

            ' With no selected cell, SelectedCells(0) throws, so the catch selects the first cell
            ' and rowindex stays 0. The handler then works on row 0.
            Try
                colindex = DataGridViewJDM.SelectedCells(0).ColumnIndex
                rowindex = DataGridViewJDM.SelectedCells(0).RowIndex
            Catch ex As Exception
                DataGridViewJDM.Rows(0).Cells(0).Selected = True
            End Try

            If ComboBoxJDMFavourite.SelectedItem Is Nothing Then Exit Sub
            ' "blank" is always the first combo item. On a saved row, choosing it removes that
            ' row, rewrites the file, and refreshes the text boxes from whatever cell becomes
            ' selected.
            If ComboBoxJDMFavourite.SelectedItem.ToString = "blank" Then

                ComboBoxJDMFavourite.SelectedItem = Nothing

                If Not DataGridViewJDM.Rows(rowindex).IsNewRow Then
                    ComboBoxJDMFavourite.SelectedItem = Nothing
                    DataGridViewJDM.Rows.RemoveAt(rowindex)
                    JDMsavefile()
                    JDMgrid2form()
                    Exit Sub
                Else
                    ' On the new row, the form is refreshed and the handler ends without saving.
                    JDMgrid2form()
                    Exit Sub
                End If

            End If

            ' The display text is the key into options_jfavourite, which maps it back to the
            ' favourite's record filename. Text with no entry throws KeyNotFoundException, which
            ' the outer catch shows in a message box.
            Dim selectedfilename As String = options_jfavourite(ComboBoxJDMFavourite.SelectedItem.ToString)
            Dim searchdic As Dictionary(Of String, String) = fr.ReadRecord(selectedfilename)

            ' Favourite records keep their fields under the JF panel's text box names, so each one
            ' is copied to its JDM counterpart. Assigning TextBoxJDMbc.Text also runs
            ' TextBoxJDMbc_TextChanged when the text changes, which writes the code into the row
            ' and saves.
            TextBoxJDMbn.Text = searchdic("TextBoxJFbn")
            TextBoxJDMbc.Text = searchdic("TextBoxJFbc")
            TextBoxJDMamount.Text = searchdic("TextBoxJFamount")
            TextBoxJDMrrn.Text = searchdic("TextBoxJFrrn")
            TextBoxJDMarn.Text = searchdic("TextBoxJFarn")

            ' Selecting this row's jbc cell keeps SelectedCells(0) on this row for handlers that
            ' read it later.
            DataGridViewJDM.Rows(rowindex).Cells("jbc").Selected = True
            DataGridViewJDM.Rows(rowindex).Cells("jbn").Value = searchdic("TextBoxJFbn")
            DataGridViewJDM.Rows(rowindex).Cells("jbc").Value = searchdic("TextBoxJFbc")
            DataGridViewJDM.Rows(rowindex).Cells("jamount").Value = searchdic("TextBoxJFamount")
            DataGridViewJDM.Rows(rowindex).Cells("jrrn").Value = searchdic("TextBoxJFrrn")
            DataGridViewJDM.Rows(rowindex).Cells("jarn").Value = searchdic("TextBoxJFarn")

            ' Saves once after all five cells are set, so the file holds the whole favourite.
            JDMsavefile()

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the draft file from the grid. The path is root &amp; "datajom\" plus the first four
    ''' characters of the value-date text as a folder, then current_special, the date text, "-" and
    ''' the user name, ending in ".dat". The data goes first to a "_temp-" file of the same name,
    ''' which then becomes the final file.
    ''' </summary>
    Private Sub JDMsavefile()

        ' A _temp- file for this date and user left behind by an earlier save is removed, since
        ' the staging file is written again below from the grid.
        If File.Exists(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "_temp-" & current_username & ".dat") Then File.Delete(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "_temp-" & current_username & ".dat")
        enc_special = current_special

        ' JDMcsv is emptied and rebuilt on every save: one comma-joined line per data row, in the
        ' order code, name, amount, recipient reference, additional reference.
        JDMcsv.Clear()

        Dim dic As New Dictionary(Of String, String)
        Dim templist As New List(Of String)
        Dim temp_filename = DateTimePickerJDMvaluedate.Text & "-" & current_username & ".dat"

        ' Only a save that finds no final file counts as creation. It sets the make user and date
        ' and logs OP-0033. Otherwise lastmakeusername and lastmakedate keep the values
        ' JDMloadfile read.
        If Not File.Exists(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & temp_filename) Then
            'CREATE FILE
            lastmakeusername = current_username
            lastmakedate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
            log = "OP-0033 : Created a JomPAY File(" & current_special & DateTimePickerJDMvaluedate.Text & "-" & current_username & ")"
            logstatus = "Pending"
            logUAL()
            logMDJOM()

        End If

        ' The amend user and time are refreshed on every save.
        lastamendusername = current_username
        lastamenddate = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")

        ' The header fields are repeated in every record. The per-line keys are added empty here
        ' so the loop can overwrite them through the indexer, because Add would throw on a
        ' duplicate key.
        dic.Add("Filename", temp_filename)
        dic.Add("Last Make Username", lastmakeusername)
        dic.Add("Last Amend Username", current_username)
        dic.Add("Last Make Date", lastmakedate)
        dic.Add("Last Amend Date", lastamenddate)

        dic.Add("Total RM", TextBoxJDMtotal.Text)
        dic.Add("Value Date", DateTimePickerJDMvaluedate.Text)
        dic.Add("Debit Account", TextBoxJDMdebitaccount.Text)
        dic.Add("title", TextBoxJDMtitle.Text)
        dic.Add("Recipient Reference for Payer", TextBoxJDMrrp.Text)
        dic.Add("Other Payment Details for Payer", TextBoxJDMopd.Text)
        dic.Add("Account Name", TextBoxJDMaccountname.Text)
        dic.Add("Line", "")
        dic.Add("Biller Code", "")
        dic.Add("Biller Code Name", "")
        dic.Add("Amount", "")
        dic.Add("Recipient Reference No", "")
        dic.Add("Additional Reference No", "")

        Dim line As Integer = 1

        For Each row As DataGridViewRow In DataGridViewJDM.Rows
            If row.IsNewRow Then Continue For

            dic("Line") = line.ToString
            dic("Biller Code") = row.Cells("jbc").Value
            dic("Biller Code Name") = row.Cells("jbn").Value
            dic("Amount") = row.Cells("jamount").Value
            dic("Recipient Reference No") = row.Cells("jrrn").Value
            dic("Additional Reference No") = row.Cells("jarn").Value

            JDMcsv.Add(row.Cells("jbc").Value & "," & row.Cells("jbn").Value & "," & row.Cells("jamount").Value & "," & row.Cells("jrrn").Value & "," & row.Cells("jarn").Value)

            ' The string returned for this row is stored in templist before dic is overwritten for
            ' the next row.
            templist.Add(fw.WriteRecord(dic))

            line += 1
        Next

        ' When the grid has no data rows, templist is empty and the staging file is written from
        ' an empty array.
        fw.WriteFile(templist.ToArray, root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "_temp-" & current_username & ".dat")

        ' File.Move throws when the target already exists, so an existing file is replaced
        ' instead and keeps its old content if the replace fails.
        If File.Exists(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & temp_filename) Then
            ' Passing Nothing as the backup name means no backup copy of the old final file is
            ' kept.
            File.Replace(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "_temp-" & current_username & ".dat",
            root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & temp_filename, Nothing)
        Else
            File.Move(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "_temp-" & current_username & ".dat",
            root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & temp_filename)
        End If
        enc_special = ""
    End Sub
    ''' <summary>
    ''' Fills the mdmfavourite combo column of DataGridViewMDM from the user's favourites list for
    ''' the selected payment type. Index 0 reads TT, 1 InHouse, 2 Rentas and 3 Giro; any other index
    ''' returns at once. For example, index 2 reads
    ''' root\system\&lt;user&gt;_Rentas_mgebfavourite.crt.
    ''' </summary>
    Public Sub LoadGridMGeBFavourite()
        enc_special = current_special
        Dim column1 As DataGridViewComboBoxColumn = DataGridViewMDM.Columns("mdmfavourite")

        Dim templist As New List(Of String)
        Dim favouritefilename As String = ""

        If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
            favouritefilename = "TT"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
            favouritefilename = "Rentas"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
            favouritefilename = "InHouse"
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
            favouritefilename = "Giro"
        Else
            Exit Sub
        End If

        ' Each non-empty line of the list is used as the filename of one favourite record.
        templist.AddRange(fr.ReadFile(root & "system\" & current_username & "_" & favouritefilename & "_mgebfavourite.crt"))

        Try
            column1.Items.Clear()
            options_mgebfavourite.Clear()
            Dim array As String() = templist.ToArray
            Dim searchdic As Dictionary(Of String, String)

            ' "blank" is always the first item. Choosing it in the grid only sends Enter to close
            ' the open editor.
            column1.Items.Add("blank")

            For Each filename As String In array
                If filename = "" Then Continue For
                searchdic = fr.ReadRecord(filename)
                Try
                    If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
                        ' The record's keys are numeric strings, so searchdic(4) looks up key "4".
                        ' Display text is field 4, a type-specific field (35, 41, 34 or 35) and
                        ' field 32. A duplicate display text makes options_mgebfavourite.Add throw
                        ' before the column item is added, so the inner catch skips that favourite
                        ' entirely.
                        options_mgebfavourite.Add(searchdic(4) & " - " & searchdic(35) & " - " & searchdic(32), filename) 'PayeeName - AccountNo - FavouriteName
                        column1.Items.Add(searchdic(4) & " - " & searchdic(35) & " - " & searchdic(32))
                    ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
                        options_mgebfavourite.Add(searchdic(4) & " - " & searchdic(41) & " - " & searchdic(32), filename) 'PayeeName - Payee Reference No - FavouriteName
                        column1.Items.Add(searchdic(4) & " - " & searchdic(41) & " - " & searchdic(32))
                    ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
                        options_mgebfavourite.Add(searchdic(4) & " - " & searchdic(34) & " - " & searchdic(32), filename) 'PayeeName - Account Number - FavouriteName
                        column1.Items.Add(searchdic(4) & " - " & searchdic(34) & " - " & searchdic(32))
                    ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
                        options_mgebfavourite.Add(searchdic(4) & " - " & searchdic(35) & " - " & searchdic(32), filename) 'PayeeName - AccountNo - FavouriteName
                        column1.Items.Add(searchdic(4) & " - " & searchdic(35) & " - " & searchdic(32))
                    Else
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try
        enc_special = ""
    End Sub
    ''' <summary>
    ''' Handles selection changes in the MDM favourite editing combo. It copies the chosen
    ''' favourite's fields into the row being edited, laid out by the field definitions of the
    ''' selected payment type.
    ''' </summary>
    Public Sub MgebFavouriteComboSelectionChanged(sender As System.Object, e As System.EventArgs)

        Dim cbx As DataGridViewComboBoxEditingControl = CType(sender, DataGridViewComboBoxEditingControl)

        Try
            Try
                ' CurrentCellAddress.Y is the row whose combo is being edited, and every field is
                ' written into that row.
                Dim cellAddress As System.Drawing.Point = DataGridViewMDM.CurrentCellAddress
                If cbx.SelectedItem Is Nothing Then Exit Sub
                If cbx.SelectedItem.ToString = "blank" Then
                    SendKeys.Send("{enter}") 'added to close the opened
                    Exit Sub
                End If
                Dim selectedfilename As String = options_mgebfavourite(cbx.SelectedItem.ToString)
                Dim searchdic As Dictionary(Of String, String) = fr.ReadRecord(selectedfilename)
                ' One field-layout object is created for each payment type. Only the one matching
                ' the selected index is initialised and used below.
                Dim obj As New ObjMgebTT
                Dim mgebinhiuskey As New ObjMgebInHouse
                Dim obj1 As New ObjMgebRentas
                Dim objmgebgiro As New ObjMgebGiro

                Dim favouritefilename As String = ""

                If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
                    favouritefilename = "TT"
                    obj.init()
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
                    favouritefilename = "Rentas"
                    obj1.init()
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
                    favouritefilename = "InHouse"
                    mgebinhiuskey.init()
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
                    favouritefilename = "Giro"
                    objmgebgiro.init()
                End If

                ' rowindex is a column counter here. It is incremented before each write, so the
                ' first field lands in column 2 and columns 0 and 1 are not touched. Fields
                ' flagged systemauto take no column: if field 2 of three is systemauto, field 1
                ' goes to column 2 and field 3 to column 3.
                Dim rowindex As Integer = 1

                If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
                    Dim maxfieldcount As Integer = obj.maxfieldcount
                    For index As Integer = 1 To maxfieldcount
                        If obj.dic(index).systemauto Then Continue For
                        rowindex += 1

                        ' A record with no key for some index throws KeyNotFoundException, which
                        ' the outer catch shows as a message.
                        DataGridViewMDM.Rows(cellAddress.Y).Cells(rowindex).Value = searchdic(index)

                    Next
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
                    Dim maxfieldcount As Integer = obj1.maxfieldcount
                    For index As Integer = 1 To maxfieldcount
                        If obj1.dic(index).systemauto Then Continue For
                        rowindex += 1

                        DataGridViewMDM.Rows(cellAddress.Y).Cells(rowindex).Value = searchdic(index)

                    Next
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
                    Dim maxfieldcount As Integer = mgebinhiuskey.maxfieldcount
                    For index As Integer = 1 To maxfieldcount
                        If mgebinhiuskey.dic(index).systemauto Then Continue For
                        rowindex += 1

                        DataGridViewMDM.Rows(cellAddress.Y).Cells(rowindex).Value = searchdic(index)

                    Next
                ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
                    Dim maxfieldcount As Integer = objmgebgiro.maxfieldcount
                    For index As Integer = 1 To maxfieldcount
                        If objmgebgiro.dic(index).systemauto Then Continue For
                        rowindex += 1

                        DataGridViewMDM.Rows(cellAddress.Y).Cells(rowindex).Value = searchdic(index)

                    Next
                End If
            Catch ex As System.StackOverflowException
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selected row's cells into the detail text boxes and sets the record counter.
    ''' Setting TextBoxJDMbc.Text still runs its TextChanged handler, which saves. JDMformnomove
    ''' only stops that handler from adding a row.
    ''' </summary>
    Private Sub JDMgrid2form()
        Dim colindex As Integer = 0
        Dim rowindex As Integer = 0

        Try
            colindex = DataGridViewJDM.SelectedCells(0).ColumnIndex
            rowindex = DataGridViewJDM.SelectedCells(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        JDMformnomove = True

        TextBoxJDMbn.Text = DataGridViewJDM.Rows(rowindex).Cells("jbn").Value
        TextBoxJDMbc.Text = DataGridViewJDM.Rows(rowindex).Cells("jbc").Value
        ' On the placeholder row the amount Value is Nothing, so ToString throws and the box is
        ' cleared. The other boxes take Nothing directly, which a TextBox shows as empty.
        Try
            TextBoxJDMamount.Text = DataGridViewJDM.Rows(rowindex).Cells("jamount").Value.ToString.Trim
        Catch ex As Exception
            TextBoxJDMamount.Text = ""
        End Try
        TextBoxJDMrrn.Text = DataGridViewJDM.Rows(rowindex).Cells("jrrn").Value
        TextBoxJDMarn.Text = DataGridViewJDM.Rows(rowindex).Cells("jarn").Value

        ' Row indices are zero-based, so row 0 shows as "Record 1".
        TextBoxJDMrecord.Text = "Record " & rowindex + 1

        JDMformnomove = False

    End Sub
    ''' <summary>
    ''' Moves the selection one row up in the same column, stopping at row 0, then refreshes the
    ''' text boxes.
    ''' </summary>
    Private Sub ButtonJDMprev_Click(sender As Object, e As EventArgs) Handles ButtonJDMprev.Click

        Try
            Dim colindex As Integer = 0
            Dim rowindex As Integer = 0

            Try
                colindex = DataGridViewJDM.SelectedCells(0).ColumnIndex
                rowindex = DataGridViewJDM.SelectedCells(0).RowIndex
            Catch ex As Exception
                DataGridViewJDM.Rows(0).Cells(0).Selected = True
            End Try

            If rowindex <= 0 Then
                rowindex = 0
            Else
                rowindex -= 1
            End If

            ' Mono keeps the old cell selected too (MultiSelect is False), and SelectedCells(0) with it.
            DataGridViewJDM.ClearSelection()
            DataGridViewJDM.Rows(rowindex).Cells(colindex).Selected = True
            TextBoxJDMrecord.Text = "Record " & rowindex + 1

        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
            TextBoxJDMrecord.Text = "Record 1"

        End Try

        JDMgrid2form()


    End Sub
    ''' <summary>
    ''' Moves one row down, at most to the placeholder new row, so the user can step onto it to
    ''' start a record. With three data rows, NewRowIndex is 3: moving down from row 2 shows "Record
    ''' 4", and further clicks stay there.
    ''' </summary>
    Private Sub ButtonJDMnext_Click(sender As Object, e As EventArgs) Handles ButtonJDMnext.Click

        Try
            Dim colindex As Integer = 0
            Dim rowindex As Integer = 0

            Try
                colindex = DataGridViewJDM.SelectedCells(0).ColumnIndex
                rowindex = DataGridViewJDM.SelectedCells(0).RowIndex
            Catch ex As Exception
                DataGridViewJDM.Rows(0).Cells(0).Selected = True
            End Try


            If rowindex >= DataGridViewJDM.NewRowIndex Then
                rowindex = DataGridViewJDM.NewRowIndex
            Else
                rowindex += 1
            End If

            ' Mono keeps the old cell selected too (MultiSelect is False), and SelectedCells(0) with it.
            DataGridViewJDM.ClearSelection()
            DataGridViewJDM.Rows(rowindex).Cells(colindex).Selected = True
            TextBoxJDMrecord.Text = "Record " & rowindex + 1

        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
            TextBoxJDMrecord.Text = "Record 1"

        End Try

        JDMgrid2form()


    End Sub
    ''' <summary>
    ''' Reads the user's _jfavourite.crt list and fills options_jfavourite, the jfavourite grid
    ''' column and ComboBoxJDMFavourite in the same order. Each favourite's display text is "code -
    ''' name - recipient reference".
    ''' </summary>
    Public Sub LoadGridJFavourite()
        enc_special = current_special
        Dim column1 As DataGridViewComboBoxColumn = DataGridViewJDM.Columns("jfavourite")
        Dim templist As New List(Of String)
        templist.AddRange(fr.ReadFile(root & "system\" & current_username & "_jfavourite.crt"))

        column1.Items.Clear()
        options_jfavourite.Clear()
        ComboBoxJDMFavourite.Items.Clear()
        Dim array As String() = templist.ToArray
        Dim searchdic As Dictionary(Of String, String)

        column1.Items.Add("blank")
        ComboBoxJDMFavourite.Items.Add("blank")

        For Each filename As String In array
            If filename = "" Then Continue For
            searchdic = fr.ReadRecord(filename)
            Try
                ' A duplicate display text makes the dictionary Add throw first, so the catch
                ' leaves that favourite out of both lists and the three stay consistent.
                options_jfavourite.Add(searchdic("TextBoxJFbc") & " - " & searchdic("TextBoxJFbn") & " - " & searchdic("TextBoxJFrrn"), filename)
                column1.Items.Add(searchdic("TextBoxJFbc") & " - " & searchdic("TextBoxJFbn") & " - " & searchdic("TextBoxJFrrn"))
                ComboBoxJDMFavourite.Items.Add(searchdic("TextBoxJFbc") & " - " & searchdic("TextBoxJFbn") & " - " & searchdic("TextBoxJFrrn"))
            Catch ex As Exception

            End Try

        Next
        enc_special = ""
    End Sub
    ''' <summary>
    ''' Shows the JDM panel and reloads the draft for the value date currently in the picker.
    ''' </summary>
    Private Sub LabelJDM_Click(sender As Object, e As EventArgs) Handles LabelJDM.Click
        SelectPanel(PanelJDM)
        LabelJDM.BackColor = Color.MidnightBlue

        JDMloadfile()

    End Sub
    Private Sub LabelTC_Click(sender As Object, e As EventArgs) Handles LabelTC.Click
        SelectPanel(PanelTC)
        LabelTC.BackColor = Color.MidnightBlue

        TCloadfile()
    End Sub
    ''' <summary>
    ''' Loads the TC panel by running ButtonTCMMPC's Click handler.
    ''' </summary>
    Private Sub TCloadfile()

        ButtonTCMMPC.PerformClick()

    End Sub
    Private Sub LabelEJF_Click(sender As Object, e As EventArgs) Handles LabelEJF.Click
        SelectPanel(PanelEJF)
        LabelEJF.BackColor = Color.MidnightBlue
    End Sub
    Private Sub LabelJFV_Click(sender As Object, e As EventArgs) Handles LabelJFV.Click
        SelectPanel(PanelJFV)
        LabelJFV.BackColor = Color.MidnightBlue
    End Sub
    Private Sub LabelJF_Click(sender As Object, e As EventArgs) Handles LabelJF.Click
        SelectPanel(PanelJF)
        LabelJF.BackColor = Color.MidnightBlue

        LoadJFFavourite()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the draft file that JDMsavefile writes for the picker's value date
    ''' and the current user. Each non-empty line names one record, and each record becomes one row.
    ''' </summary>
    Private Sub JDMloadfile()
        enc_special = current_special
        Dim content() As String
        content = fr.ReadFile(root & "datajom\" & DateTimePickerJDMvaluedate.Text.Substring(0, 4) & "\" & current_special & DateTimePickerJDMvaluedate.Text & "-" & current_username & ".dat")

        DataGridViewJDM.Rows.Clear()
        ' Held True while the grid and the title fields are filled from the file, and set back to
        ' False at the end.
        JDMformnomove = True
        TextBoxJDMtitle.Text = ""
        TextBoxJDMrrp.Text = ""
        TextBoxJDMopd.Text = ""

        Dim dic As Dictionary(Of String, String)
        Dim tempindex As Integer = 0
        Dim hasrecord As Boolean = False

        For Each filename In content
            If filename = "" Then Continue For

            dic = fr.ReadRecord(filename)

            ' The grid was cleared above, so each Rows.Add places its row at the next index from
            ' 0, and tempindex tracks that index.
            DataGridViewJDM.Rows.Add()

            ' Title and the two payer fields are read only if present. Every saved record carries
            ' the same values, so the last record's values remain.
            If ContainsDic(dic.Keys, "title") Then
                TextBoxJDMtitle.Text = dic("title")
            End If
            If ContainsDic(dic.Keys, "Recipient Reference for Payer") Then
                TextBoxJDMrrp.Text = dic("Recipient Reference for Payer")
            End If
            If ContainsDic(dic.Keys, "Other Payment Details for Payer") Then
                TextBoxJDMopd.Text = dic("Other Payment Details for Payer")
            End If

            DataGridViewJDM.Rows(tempindex).Cells("jbc").Value = dic("Biller Code")
            DataGridViewJDM.Rows(tempindex).Cells("jbn").Value = dic("Biller Code Name")
            DataGridViewJDM.Rows(tempindex).Cells("jamount").Value = dic("Amount")
            DataGridViewJDM.Rows(tempindex).Cells("jrrn").Value = dic("Recipient Reference No")
            DataGridViewJDM.Rows(tempindex).Cells("jarn").Value = dic("Additional Reference No")

            tempindex += 1

            ' The make user and date come from the file, so a later save keeps them. The amend
            ' user becomes the current user.
            lastmakeusername = dic("Last Make Username")
            lastamendusername = current_username
            lastmakedate = dic("Last Make Date")
            lastamenddate = dic("Last Amend Date")

            LabelJDMmake.Text = "Last Make by " & dic("Last Make Username") & " " & dic("Last Make Date")
            LabelJDMamend.Text = "Last Amend by " & dic("Last Amend Username") & " " & dic("Last Amend Date")

            hasrecord = True

        Next
        enc_special = ""
        ' An empty or missing draft has no record to show, so both labels show the current user
        ' and the current time.
        If Not hasrecord Then
            LabelJDMmake.Text = "Last Make by " & current_username & " " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
            LabelJDMamend.Text = "Last Amend by " & current_username & " " & DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
        End If

        JDMformnomove = False

    End Sub
    ''' <summary>
    ''' Shows the biller-code limits as a tooltip while the mouse is over the box.
    ''' </summary>
    Private Sub TextBoxJDMbc_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMbc.MouseEnter
        _ToolTip.Show("Biller Code" & vbCrLf & "Maxlength: 8" & vbCrLf & "Mandatory Field", TextBoxJDMbc)
    End Sub
    Private Sub TextBoxJDMbc_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMbc.MouseLeave
        _ToolTip.Hide(TextBoxJDMbc)
    End Sub
    ''' <summary>
    ''' Rejects letters, space and the listed punctuation at keypress, and also any key
    ''' hasWildCharacters flags; a rejected key sets Handled and never reaches the box. Digits are
    ''' not in the list.
    ''' </summary>
    Private Sub TextBoxJDMbc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxJDMbc.KeyPress

        Dim notfirstinvalidcharacters As String = "/?{}!""%&*<>;@#_$~|`\[]^:/?{}!""%&*<>;@#_$~|'¥[]^ABCDEFGHIJKLMNOPQRSTUVWXYZ abcdefghijklmnopqrstuvwxyz()',=+^-."
        Dim CheckinvalidChar As Boolean = notfirstinvalidcharacters.Contains(e.KeyChar.ToString)
        If CheckinvalidChar Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar)) Then e.Handled = True

    End Sub
    ''' <summary>
    ''' Writes the biller code into the selected row and saves the whole file on every text change.
    ''' </summary>
    Private Sub TextBoxJDMbc_TextChanged(sender As Object, e As EventArgs) Handles TextBoxJDMbc.TextChanged

        Dim colindex As Integer = 0
        Dim rowindex As Integer = 0

        Try
            colindex = DataGridViewJDM.SelectedCells(0).ColumnIndex
            rowindex = DataGridViewJDM.SelectedCells(0).RowIndex
        Catch ex As Exception
            DataGridViewJDM.Rows(0).Cells(0).Selected = True
        End Try

        ' On the placeholder row, Rows.Add inserts a real row at that index and pushes the
        ' placeholder down. With two data rows and row 2 selected, the new row becomes row 2 and
        ' receives the code. During form fill, no row is added.
        If DataGridViewJDM.NewRowIndex = rowindex And Not JDMformnomove Then DataGridViewJDM.Rows.Add()

        DataGridViewJDM.Rows(rowindex).Cells("jbc").Value = TextBoxJDMbc.Text
        ' Reselecting jbc keeps SelectedCells(0) on this row for the next handler.
        DataGridViewJDM.Rows(rowindex).Cells("jbc").Selected = True

        JDMsavefile()

    End Sub

    Private Sub TextBoxJDMbn_MouseEnter(sender As Object, e As EventArgs) Handles TextBoxJDMbn.MouseEnter
        _ToolTip.Show("Biller Code Name" & vbCrLf & "Maxlength: 50" & vbCrLf & "Optional Field", TextBoxJDMbn)
    End Sub
    Private Sub TextBoxJDMbn_MouseLeave(sender As Object, e As EventArgs) Handles TextBoxJDMbn.MouseLeave
        _ToolTip.Hide(TextBoxJDMbn)
    End Sub
    ''' <summary>
    ''' Uses a shorter list than the biller-code box, so letters, digits and space are accepted in
    ''' the name.
    ''' </summary>
    Private Sub TextBoxJDMbn_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxJDMbn.KeyPress

        Dim notfirstinvalidcharacters As String = "/?{}!""%&*<>;@#_$~|'¥[]^"
        Dim checkinvalidchar As Boolean = notfirstinvalidcharacters.Contains(e.KeyChar.ToString)
        If checkinvalidchar Or hasWildCharacters(e.KeyChar.ToString, Char.IsControl(e.KeyChar)) Then e.Handled = True

    End Sub

#End Region

End Class
