' Previews bulk favourite lines for one of four record layouts, chosen by fileprefix ("TT",
' "InHouse", "Rentas" or "Giro"), validates them and saves them to a favourite file for each user
' and layout. Each time the form is activated, ValidateValues builds one layout object per
' non-blank row, paints failing cells red and shows the joined error text. The generate button
' runs MDMgenerate, which rejects a blank grid or rows sharing a key, asks once whether keys
' already in the file should be overwritten, then inserts or updates one record per row through
' fw. Throughout, grid row n and DataTable row n are treated as the same line.
Imports System.IO
Public Class FormBulkMgebPreview
    ''' <summary>
    ''' Parent form; the generate button closes it together with this form.
    ''' </summary>
    Public p As FormBulkMgebFavourite
    ''' <summary>
    ''' Selects the layout. A value matching none of the four cases makes ValidateValues build no
    ''' objects and report PASSED.
    ''' </summary>
    Public fileprefix As String
    ''' <summary>
    ''' Filled by ValidateValues and keyed by the 1-based line number, each entry holding the
    ''' validated object for that line; only the dictionary matching fileprefix receives entries.
    ''' </summary>
    Public dictt As New Dictionary(Of Integer, ObjMgebTT)
    Public dicinhouse As New Dictionary(Of Integer, ObjMgebInHouse)
    Public dicrentas As New Dictionary(Of Integer, ObjMgebRentas)
    Public dicgiro As New Dictionary(Of Integer, ObjMgebGiro)

    Private Sub ButtonPDMCPCancel_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation reruns on every activation, not only on first show, so the red marks and status
    ''' label follow the grid's current contents each time the form regains focus.
    ''' </summary>
    Private Sub FormBulkMgebPreview_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call ValidateValues()

        ' Sorting is switched off because ValidateValues and MDMgenerate both pair grid row n with
        ' DataTable row n; a user sort would reorder the grid but not dt.Rows, so the wrong cells
        ' would be painted and saved.
        For Each column As DataGridViewColumn In DataGridViewMDM.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    Public Sub ValidateValues()

        ' The dictionaries are replaced rather than appended to, because lineindex restarts at 1
        ' on each call and Add would throw on a repeated key.
        dictt = New Dictionary(Of Integer, ObjMgebTT)
        dicinhouse = New Dictionary(Of Integer, ObjMgebInHouse)
        dicrentas = New Dictionary(Of Integer, ObjMgebRentas)
        dicgiro = New Dictionary(Of Integer, ObjMgebGiro)

        Dim dt As DataTable

        ' The grid is expected to be bound directly to a DataTable, whose Rows supply the values
        ' while the grid's Rows supply the cells to colour.
        dt = DataGridViewMDM.DataSource
        Dim error_string As String = ""
        Dim hasvalues As Boolean = False
        Dim err As String = ""
        Dim lineindex As Integer = 0

        For Each row As DataRow In dt.Rows
            hasvalues = False
            err = ""
            ' lineindex is the 1-based position in dt.Rows; it is also the grid row index plus
            ' one, the dictionary key and the line number given to each object.
            lineindex = lineindex + 1
            For Each c As DataGridViewCell In DataGridViewMDM.Rows(lineindex - 1).Cells
                ' Earlier red marks are cleared first, so a cell corrected since the last pass
                ' loses its colour.
                c.Style.BackColor = Color.White
            Next

            For z As Integer = 0 To dt.Columns.Count - 1
                If IsNothing(row.Item(z)) Then
                    row.Item(z) = ""
                End If
            Next

            'Check has values or not
            For z As Integer = 0 To dt.Columns.Count - 1
                ' DBNull converts to an empty string here, so a row whose cells are all empty or
                ' null counts as blank: it gets no object and adds no error, though its lineindex
                ' is still used up.
                If row.Item(z).ToString <> "" Then
                    hasvalues = True
                    Exit For
                End If
            Next

            If hasvalues Then
                err = ""
                Dim objindex As Integer = 0
                ' Each case follows the same steps: copy grid cells into the layout's numbered
                ' fields, call validate, paint every field flagged iserror, then store the object
                ' under its line.
                Select Case fileprefix
                    Case "TT"
                        Dim obj As New ObjMgebTT
                        obj.init()
                        obj.line = lineindex
                        Dim max As Integer = obj.dic.Count

                        For i As Integer = 1 To max
                            ' Fields marked systemauto take no grid column, so objindex advances
                            ' only for user-entered fields. Example: if field 2 is systemauto,
                            ' field 1 reads column 0, field 2 is skipped and field 3 reads column
                            ' 1.
                            If obj.dic(i).systemauto = True Then
                                Continue For
                            End If
                            obj.dic(i).value = row.Item(objindex).ToString
                            ' screencolumn records where the field's value came from, so the error
                            ' loop below can find the cell to paint.
                            obj.dic(i).screencolumn = objindex
                            objindex += 1
                        Next
                        ' The returned text is added to error_string after the Select; the iserror
                        ' flags are read only after this call.
                        err = obj.validate()
                        Dim max1 As Integer = obj.dic.Count
                        For i As Integer = 1 To max1
                            If obj.dic(i).iserror Then
                                ' Only the background changes; the cell text stays as typed.
                                DataGridViewMDM.Rows(lineindex - 1).Cells(obj.dic(CShort(i)).screencolumn).Style.BackColor = Color.Red
                            End If
                        Next
                        ' Keys never clash, because lineindex grows by one for every row, blank or
                        ' not.
                        dictt.Add(lineindex, obj)
                    Case "InHouse"
                        Dim obj As New ObjMgebInHouse
                        obj.init()
                        obj.line = lineindex
                        Dim max As Integer
                        max = obj.dic.Count
                        For i As Integer = 1 To max
                            If obj.dic(i).systemauto = True Then
                                Continue For
                            End If
                            obj.dic(i).value = row.Item(objindex).ToString
                            obj.dic(i).screencolumn = objindex
                            objindex += 1
                        Next
                        err = obj.validate()
                        Dim max1 As Integer = obj.dic.Count
                        For i As Integer = 1 To max1
                            If obj.dic(i).iserror Then
                                DataGridViewMDM.Rows(lineindex - 1).Cells(obj.dic(CShort(i)).screencolumn).Style.BackColor = Color.Red
                            End If
                        Next
                        dicinhouse.Add(lineindex, obj)
                    Case "Rentas"
                        Dim obj As New ObjMgebRentas
                        obj.init()
                        obj.line = lineindex
                        Dim max As Integer
                        max = obj.dic.Count
                        For i As Integer = 1 To max
                            If obj.dic(i).systemauto = True Then
                                Continue For
                            End If
                            obj.dic(i).value = row.Item(objindex).ToString
                            obj.dic(i).screencolumn = objindex
                            objindex += 1
                        Next
                        err = obj.validate()
                        Dim max1 As Integer = obj.dic.Count
                        For i As Integer = 1 To max1
                            If obj.dic(i).iserror Then
                                DataGridViewMDM.Rows(lineindex - 1).Cells(obj.dic(CShort(i)).screencolumn).Style.BackColor = Color.Red
                            End If
                        Next
                        dicrentas.Add(lineindex, obj)
                    Case "Giro"
                        Dim obj As New ObjMgebGiro
                        obj.init()
                        obj.line = lineindex
                        Dim max As Integer
                        max = obj.dic.Count
                        For i As Integer = 1 To max
                            If obj.dic(i).systemauto = True Then
                                Continue For
                            End If
                            obj.dic(i).value = row.Item(objindex).ToString
                            obj.dic(i).screencolumn = objindex
                            objindex += 1
                        Next
                        err = obj.validate()
                        Dim max1 As Integer = obj.dic.Count
                        For i As Integer = 1 To max1
                            If obj.dic(i).iserror Then
                                DataGridViewMDM.Rows(lineindex - 1).Cells(obj.dic(CShort(i)).screencolumn).Style.BackColor = Color.Red
                            End If
                        Next
                        dicgiro.Add(lineindex, obj)

                End Select

            End If

            ' Messages are joined in row order with nothing added between them; any line breaks
            ' come from the text validate returns.
            If err <> "" Then
                error_string += err
            End If
        Next

        ' PASSED needs every non-blank line's validate call to have returned an empty string.
        If error_string <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = error_string
            Label1.Text = "MGeB Validation FAILED"
            Label1.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label1.Text = "MGeB Validation PASSED"
            Label1.ForeColor = Color.White
        End If


    End Sub

    ''' <summary>
    ''' Saves the grid into the favourite file in three passes over the grid rows: reject blank or
    ''' internally duplicated input, ask once about keys already in the file, then insert or update
    ''' each row.
    ''' </summary>
    Private Sub MDMgenerate()

        Dim checkdup As Boolean = False

        Dim maxTT As New ObjMgebTT
        Dim maxinhouse As New ObjMgebInHouse
        Dim maxrentas As New ObjMgebRentas
        Dim maxgiro As New ObjMgebGiro
        Dim dt As DataTable
        dt = DataGridViewMDM.DataSource

        Dim err As String = ""
        ' The blank-form message is collected in err and reported together with the duplicate
        ' check, rather than stopping at once.
        If DataGridViewMDM.Rows.Count = 0 Then
            log = "OP-0020 : Blank form."
            Call logUAL()
            err &= ControlChars.NewLine & log
        End If

        'Determine the max row
        If fileprefix = "TT" Then
            ' One layout object per type is initialised once and reused for every row; each row
            ' overwrites its user-entered fields, while systemauto fields keep whatever init gave
            ' them.
            maxTT.init()

        ElseIf fileprefix = "Rentas" Then
            maxrentas.init()
        ElseIf fileprefix = "InHouse" Then
            maxinhouse.init()
        ElseIf fileprefix = "Giro" Then
            maxgiro.init()
        End If

        Dim idlist As New List(Of String)
        Dim hasdup As Boolean = False
        Dim z As Integer = 0
        Dim screencolumn As Integer = 0

        Dim id As String = ""

        'Check Duplicate Row
        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            ' z is incremented before the IsNewRow skip, so it stays equal to the grid position
            ' plus one and dt.Rows(z - 1) is the matching DataTable row.
            z = z + 1
            screencolumn = 0
            If row.IsNewRow Then
                Continue For
            End If
            For Each c In row.Cells
                ' The white reset clears yellow marks left by an earlier attempt, and DBNull cells
                ' become empty strings in the grid.
                c.style.backcolor = Color.White
                If c.Value Is DBNull.Value Then
                    c.Value = ""
                End If
            Next
            If fileprefix = "TT" Then
                ' Same column mapping as in ValidateValues: systemauto fields are skipped and use
                ' up no column.
                For j As Integer = 1 To maxTT.maxfieldcount

                    If maxTT.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxTT.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxTT.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                ' The in-grid duplicate key is the stored id: fields 1, 4, 35 and 32 joined with no
                ' separator. Each type picks its own third field: 34 for InHouse, 41 for Rentas, 35
                ' for Giro.
                id = maxTT.dic(1).value + maxTT.dic(4).value + maxTT.dic(35).value + maxTT.dic(32).value
            ElseIf fileprefix = "Rentas" Then
                For j As Integer = 1 To maxrentas.maxfieldcount

                    If maxrentas.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxrentas.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxrentas.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxrentas.dic(1).value + maxrentas.dic(4).value + maxrentas.dic(41).value + maxrentas.dic(32).value
            ElseIf fileprefix = "InHouse" Then
                For j As Integer = 1 To maxinhouse.maxfieldcount

                    If maxinhouse.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxinhouse.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxinhouse.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxinhouse.dic(1).value + maxinhouse.dic(4).value + maxinhouse.dic(34).value + maxinhouse.dic(32).value
            ElseIf fileprefix = "Giro" Then
                For j As Integer = 1 To maxgiro.maxfieldcount

                    If maxgiro.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxgiro.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxgiro.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxgiro.dic(1).value + maxgiro.dic(4).value + maxgiro.dic(35).value + maxgiro.dic(32).value
            End If

            Try
                ' The first row with a given key stays white; each later row with the same key
                ' turns yellow. Example: if rows 1 and 3 share a key, row 1 stays white and row 3
                ' is painted.
                If idlist.Contains(id) Then
                    hasdup = True
                    For Each c In row.Cells
                        c.style.backcolor = Color.Yellow
                    Next
                Else
                    idlist.Add(id)
                End If
            Catch ex As Exception

            End Try

        Next

        ' Any in-grid duplicate stops the whole save, so nothing is written until every key in the
        ' grid is distinct.
        If hasdup Then
            log = "OP-0030 : Duplicate Favourite Account."
            Call logUAL()
            err &= ControlChars.NewLine & log
        End If

        ' err starts with a line break, because each message is prefixed with NewLine before being
        ' appended.
        If Not String.IsNullOrEmpty(err) Then
            MsgBox(err)
            Exit Sub
        End If


        'Add Favourite record
        Dim record As String = root & "system\" & current_username & "_" & fileprefix & "_" & "mgebfavourite.crt"
        ' recordfield is shared by all rows in the last pass; the path above gives one file per
        ' user and layout under the system folder of root.
        Dim recordfield As New Dictionary(Of String, String)
        Dim dupid As String = ""
        Dim update As Boolean = False

        ' enc_special takes the value of current_special for the file calls below and is set back
        ' to an empty string once all rows are written.
        enc_special = current_special
        z = 0

        'Updating Duplicate Record
        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            z = z + 1
            If row.IsNewRow Then
                Continue For
            End If

            ' With no file yet, no row can match, so this pass does nothing and update stays
            ' False.
            If Not File.Exists(record) Then
                Continue For
            End If

            screencolumn = 0
            If fileprefix = "TT" Then
                For j As Integer = 1 To maxTT.maxfieldcount

                    If maxTT.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxTT.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxTT.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxTT.dic(1).value + maxTT.dic(4).value + maxTT.dic(35).value + maxTT.dic(32).value

            ElseIf fileprefix = "InHouse" Then
                For j As Integer = 1 To maxinhouse.maxfieldcount

                    If maxinhouse.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxinhouse.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxinhouse.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxinhouse.dic(1).value + maxinhouse.dic(4).value + maxinhouse.dic(34).value + maxinhouse.dic(32).value

            ElseIf fileprefix = "Rentas" Then
                For j As Integer = 1 To maxrentas.maxfieldcount

                    If maxrentas.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxrentas.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxrentas.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxrentas.dic(1).value + maxrentas.dic(4).value + maxrentas.dic(41).value + maxrentas.dic(32).value

            ElseIf fileprefix = "Giro" Then
                For j As Integer = 1 To maxgiro.maxfieldcount

                    If maxgiro.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxgiro.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxgiro.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxgiro.dic(1).value + maxgiro.dic(4).value + maxgiro.dic(35).value + maxgiro.dic(32).value
            End If

            ' SeekRecord receives the composed key and returns the id of a stored record, or empty
            ' when none matches; only that return value decides whether to prompt.
            dupid = fw.SeekRecord(record, "id", id)
            If String.IsNullOrEmpty(dupid) Then
                Continue For
            Else
                ' The question is asked at most once: the first matching row ends this pass either
                ' way, and the answer applies to every matching row in the final pass.
                If MsgBox("Duplicate record(s) found, would you like to update all?", vbYesNo) = vbNo Then
                    Exit For
                Else
                    update = True
                    Exit For
                End If
            End If

        Next

        z = 0
        'Insert new record & Update Old Record
        For Each row As DataGridViewRow In DataGridViewMDM.Rows
            z = z + 1
            If row.IsNewRow Then
                Continue For
            End If

            ' Cleared for each row because Add throws on an existing key and the dictionary is
            ' reused.
            recordfield.Clear()
            screencolumn = 0
            If fileprefix = "TT" Then
                For j As Integer = 1 To maxTT.maxfieldcount

                    If maxTT.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxTT.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxTT.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxTT.dic(1).value + maxTT.dic(4).value + maxTT.dic(35).value + maxTT.dic(32).value
                ' The record holds the composed key under "id" and every field from 1 to
                ' maxfieldcount under its number as text, systemauto fields included; appending ""
                ' turns a Nothing value into an empty string.
                recordfield.Add("id", id)
                For x As Integer = 1 To maxTT.maxfieldcount
                    recordfield.Add(x & "", maxTT.dic(x).value & "")
                Next
            ElseIf fileprefix = "InHouse" Then
                For j As Integer = 1 To maxinhouse.maxfieldcount

                    If maxinhouse.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxinhouse.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxinhouse.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxinhouse.dic(1).value + maxinhouse.dic(4).value + maxinhouse.dic(34).value + maxinhouse.dic(32).value
                recordfield.Add("id", id)
                For x As Integer = 1 To maxinhouse.maxfieldcount
                    recordfield.Add(x & "", maxinhouse.dic(x).value & "")
                Next
            ElseIf fileprefix = "Rentas" Then
                For j As Integer = 1 To maxrentas.maxfieldcount

                    If maxrentas.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxrentas.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxrentas.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxrentas.dic(1).value + maxrentas.dic(4).value + maxrentas.dic(41).value + maxrentas.dic(32).value
                recordfield.Add("id", id)
                For x As Integer = 1 To maxrentas.maxfieldcount
                    recordfield.Add(x & "", maxrentas.dic(x).value & "")
                Next
            ElseIf fileprefix = "Giro" Then
                For j As Integer = 1 To maxgiro.maxfieldcount

                    If maxgiro.dic(j).systemauto = True Then
                        Continue For
                    End If

                    maxgiro.dic(j).value = dt.Rows(z - 1).Item(screencolumn).ToString
                    maxgiro.dic(j).screencolumn = screencolumn
                    screencolumn = screencolumn + 1
                Next
                id = maxgiro.dic(1).value + maxgiro.dic(4).value + maxgiro.dic(35).value + maxgiro.dic(32).value
                recordfield.Add("id", id)
                For x As Integer = 1 To maxgiro.maxfieldcount
                    recordfield.Add(x & "", maxgiro.dic(x).value & "")
                Next
            End If

            ' File existence is checked for each row, so if an earlier row's insert has created
            ' the file, later rows are looked up in it.
            If File.Exists(record) Then
                dupid = fw.SeekRecord(record, "id", id)

                If String.IsNullOrEmpty(dupid) Then
                    fw.InsertRecord(record, recordfield)
                Else
                    ' When the user answered No, or the second pass found no match, a row whose
                    ' key is already stored is neither updated nor inserted.
                    If update Then
                        fw.UpdateRecord(record, dupid, recordfield)
                    End If
                End If
            Else
                fw.InsertRecord(record, recordfield)
            End If

        Next
        ' The closing message is shown even when rows were skipped as existing duplicates.
        enc_special = ""
        log = "OP-0034 : All the non-duplicated lines added as favourite. Click filter button to refresh the data."
        MsgBox(log)

        Call logUAL()

    End Sub

    Private Sub ButtonPDMCPgenerate_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPgenerate.Click

        ' Both forms close after MDMgenerate returns, including when it stopped early after
        ' reporting a blank grid or duplicate rows.
        Call MDMgenerate()
        Me.Close()
        p.Close()
    End Sub

    Private Sub FormBulkMgebPreview_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub

End Class
