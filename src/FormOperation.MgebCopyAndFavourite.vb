' Two button handlers load and save payment rows for the type picked in ComboBoxMGEBPaymentType.
' The copy handler checks the chosen file's name prefix and first-line field count, asks for
' confirmation, then refills the grid's DataTable line by line. The favourite handler takes the
' checked grid rows back through the type object's 1-based dic, builds an id key from fields 1, 4,
' 32 and one type-specific field, and saves each row to a per-user favourites file through fw.
' Both map grid columns to dic fields the same way: fields marked systemauto are kept in dic but
' get no grid column. Both report through the shared log variable, followed by logUAL and, on
' errors, logMDMGEB.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validation runs in two stages before the grid is touched: file name prefix, then the first
    ''' line's field count. Only after the user confirms is the table cleared and the whole file
    ''' read again from the start.
    ''' </summary>
    Private Sub ButtonMGEBCopy_Click(sender As Object, e As EventArgs) Handles ButtonMGEBCopy.Click
        Dim paymentTypeMGEBTT As New ObjMgebTT
        Dim paymentTypeMGEBInhouse As New ObjMgebInHouse
        Dim paymentTypeMGEBRentas As New ObjMgebRentas
        Dim paymentTypeMGEBGiro As New ObjMgebGiro
        ' currentTempData is declared with maxtext as its upper bound, so it has maxtext + 1
        ' slots: 105 for TT and INHOUSE, 104 for Rentas and GIRO.
        Dim maxtext As Short = 104

        ' Every later branch compares SelectedItem text, so with nothing selected there is nothing
        ' to match and the click does nothing.
        If (ComboBoxMGEBPaymentType.SelectedIndex < 0) Then
            Exit Sub
        End If

        If (OpenFileDialogMGEB.ShowDialog() = DialogResult.OK) Then
            Dim fileName As String
            ' The prefix is checked on the bare name, e.g. "C:\in\TT-0001.csv" gives "TT-0001".
            ' StartsWith is case-sensitive here, so "tt-0001" is rejected.
            fileName = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialogMGEB.FileName)

            If (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Telegraphic Transfer (TT)") Then
                If (Not fileName.StartsWith("TT-")) Then
                    log = "OP0051:File prefix is not starts with 'TT'"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                Else
                    ' init prepares the type object's dic before any field is written into it.
                    paymentTypeMGEBTT.init()
                End If
            ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "INHOUSE") Then
                If (Not fileName.StartsWith("BT-")) Then
                    log = "OP0051:File prefix is not starts with 'INHOUSE'"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                Else
                    paymentTypeMGEBInhouse.init()
                End If
            ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Rentas") Then
                If (Not fileName.StartsWith("RTGS-")) Then
                    log = "OP0051:File prefix is not starts with 'RENTAS'"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                Else
                    ' Rentas lines must have exactly 103 fields, so one slot fewer is reserved
                    ' than for TT.
                    maxtext = 103
                    paymentTypeMGEBRentas.init()
                End If
            ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "GIRO") Then
                If (Not fileName.StartsWith("ACH-")) Then
                    log = "OP0051:File prefix is not starts with 'GIRO'"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                Else
                    maxtext = 103
                    paymentTypeMGEBGiro.init()
                End If
            End If

            ' This first parser reads only the first line, so a file with a wrong field count is
            ' rejected before the confirmation prompt.
            Dim MyReader As _
            New Microsoft.VisualBasic.FileIO.TextFieldParser(OpenFileDialogMGEB.FileName)
            MyReader.TextFieldType = FieldType.Delimited
            MyReader.Delimiters = New String() {","}

            If (Not MyReader.EndOfData) Then
                Try

                    Dim currentRow As String()

                    currentRow = MyReader.ReadFields()

                    If (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Telegraphic Transfer (TT)") Then
                        ' TT and INHOUSE accept 103 or 104 fields. A 103-field line later gets
                        ' field 103 set to 1 during import.
                        If (Val(currentRow.Length) < 103 Or Val(currentRow.Length) > 104) Then
                            log = "OP0052:Invalid MGeB File"
                            MsgBox(log)
                            logUAL()
                            logMDMGEB()
                            Exit Sub
                        End If
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "INHOUSE") Then
                        If (Val(currentRow.Length) < 103 Or Val(currentRow.Length) > 104) Then
                            log = "OP0052:Invalid MGeB File"
                            MsgBox(log)
                            logUAL()
                            logMDMGEB()
                            Exit Sub
                        End If
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Rentas") Then
                        ' Rentas and GIRO accept exactly 103 fields, with no filled-in field.
                        If (Not currentRow.Length = 103) Then
                            log = "OP0052:Invalid MGeB File"
                            MsgBox(log)
                            logUAL()
                            logMDMGEB()
                            Exit Sub
                        End If
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "GIRO") Then
                        If (Not currentRow.Length = 103) Then
                            log = "OP0052:Invalid MGeB File"
                            MsgBox(log)
                            logUAL()
                            logMDMGEB()
                            Exit Sub
                        End If
                    End If
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' A first line the parser cannot split is reported under its own code and
                    ' stops the import.
                    log = "OP0053:Invalid MGeB File"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                Finally
                    ' Finally closes the parser on every exit from the Try, including the Exit Sub
                    ' branches.
                    MyReader.Close()
                End Try
            End If
            ' This line is also reached for an empty file, where the Try block never ran.
            MyReader.Close()

            If (MsgBox("Confirm to copy records from MGeB File " & OpenFileDialogMGEB.FileName & "?", MsgBoxStyle.YesNo, "Copy Records from MGeB Archive") = vbNo) Then
                Return
            End If

            ' The grid's DataSource must be a DataTable. It is cleared only after the user
            ' confirms, so answering No leaves the grid unchanged.
            Dim currentTable As DataTable = CType(DataGridViewMDM.DataSource, DataTable)
            currentTable.Rows.Clear()

            ' The fresh parser starts again at the first line, so that line is imported as data as
            ' well, not skipped as a header.
            MyReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(OpenFileDialogMGEB.FileName)
            MyReader.TextFieldType = FieldType.Delimited
            MyReader.Delimiters = New String() {","}

            log = "OP-0010 : Records copying from " & OpenFileDialogMGEB.FileName
            MsgBox(log)
            logEPF()
            logUAL()

            ' currentTempData is reused for every line. Only its first tempRowCount entries are
            ' copied out, so values left over from a longer earlier line are never used.
            Dim currentTempData(maxtext) As String
            Dim tempRowCount = 0

            While Not MyReader.EndOfData
                Try
                    Dim currentRow As String()
                    Dim tempData As String()
                    currentRow = MyReader.ReadFields()

                    tempRowCount = 0
                    If (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Telegraphic Transfer (TT)") Then
                        For i = 0 To currentRow.Length - 1
                            ' On a 103-field line, index 102 (field 103) is set to 1 instead of
                            ' the file's value, and it is always given a grid slot. On a 104-field
                            ' line, index 102 takes the file's value like any other field.
                            If (i = 102 And currentRow.Count < 104) Then
                                paymentTypeMGEBTT.dic(i + 1).value = 1
                                currentTempData(tempRowCount) = 1
                            Else
                                ' dic keys are 1-based while currentRow is 0-based, hence i + 1.
                                paymentTypeMGEBTT.dic(i + 1).value = currentRow(i)
                                ' A systemauto field is stored in dic but skipped for the grid,
                                ' and tempRowCount does not advance. If field 2 is systemauto,
                                ' file fields 1, 3 and 4 land in grid columns 0, 1 and 2.
                                If paymentTypeMGEBTT.dic(i + 1).systemauto Then
                                    Continue For
                                End If
                                currentTempData(tempRowCount) = currentRow(i)
                            End If
                            tempRowCount = tempRowCount + 1
                        Next
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "INHOUSE") Then
                        For i = 0 To currentRow.Length - 1
                            If (i = 102 And currentRow.Count < 104) Then
                                paymentTypeMGEBInhouse.dic(i + 1).value = 1
                                currentTempData(tempRowCount) = 1
                            Else
                                paymentTypeMGEBInhouse.dic(i + 1).value = currentRow(i)
                                If paymentTypeMGEBInhouse.dic(i + 1).systemauto Then
                                    Continue For
                                End If
                                currentTempData(tempRowCount) = currentRow(i)
                            End If
                            tempRowCount = tempRowCount + 1
                        Next
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "Rentas") Then
                        For i = 0 To currentRow.Length - 1
                            ' Rentas has no filled-in field, so every index follows the systemauto
                            ' rule.
                            paymentTypeMGEBRentas.dic(i + 1).value = currentRow(i)
                            If paymentTypeMGEBRentas.dic(i + 1).systemauto Then
                                Continue For
                            End If
                            currentTempData(tempRowCount) = currentRow(i)
                            tempRowCount = tempRowCount + 1
                        Next
                    ElseIf (ComboBoxMGEBPaymentType.SelectedItem.ToString() = "GIRO") Then
                        For i = 0 To currentRow.Length - 1
                            paymentTypeMGEBGiro.dic(i + 1).value = currentRow(i)
                            If paymentTypeMGEBGiro.dic(i + 1).systemauto Then
                                Continue For
                            End If
                            currentTempData(tempRowCount) = currentRow(i)
                            tempRowCount = tempRowCount + 1
                        Next
                    End If

                    ' tempData is sized to exactly the kept fields, e.g. 100 visible fields give
                    ' indices 0 to 99, so Rows.Add gets one value per column.
                    ReDim tempData(tempRowCount - 1)
                    For c = 0 To tempRowCount - 1
                        tempData(c) = currentTempData(c)
                    Next

                    currentTable.Rows.Add(tempData)

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is KeyNotFoundException
                    ' A row with more fields than the first one has no slot or field for them.
                    MyReader.Close()
                    ' Rows already added in this run are discarded, so the grid is not left
                    ' half-loaded. A malformed line, by contrast, is caught above and simply
                    ' skipped while the loop continues.
                    currentTable.Rows.Clear()
                    log = "OP0052:Invalid MGeB File"
                    MsgBox(log)
                    logUAL()
                    logMDMGEB()
                    Exit Sub
                End Try
            End While
            MyReader.Close()

            ' DataSource is assigned the same table that was filled in place, and the completion
            ' is logged.
            DataGridViewMDM.DataSource = currentTable
            log = "OP-0010 : Records copied from " & OpenFileDialogMGEB.FileName
            MsgBox(log)
            logEPF()
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Checked rows pass through three loops: the first marks duplicates within the selection, the
    ''' second looks for ids already in the file and asks once whether to update, and the third
    ''' inserts or updates each record.
    ''' </summary>
    Private Sub ButtonMDMAddFavourite_Click(sender As Object, e As EventArgs) Handles ButtonMDMAddFavourite.Click
        Dim checkedbox As Boolean = False

        Dim paymentTypeMGEBTT As New ObjMgebTT
        Dim paymentTypeMGEBInhouse As New ObjMgebInHouse
        Dim paymentTypeMGEBRentas As New ObjMgebRentas
        Dim paymentTypeMGEBGiro As New ObjMgebGiro

        Dim currentTable As DataTable = CType(DataGridViewMDM.DataSource, DataTable)

        If (ComboBoxMGEBPaymentType.SelectedIndex < 0) Then
            Exit Sub
        End If

        ' This loop only confirms that at least one row is checked, stopping at the first one
        ' found.
        For Each gridRow As DataGridViewRow In DataGridViewMDM.Rows
            If gridRow.IsNewRow Then
                Continue For
            End If
            ' A value of 1 in the mdmcheckbox cell counts as checked; the later loops skip rows
            ' where it is 0.
            If gridRow.Cells("mdmcheckbox").Value = 1 Then
                checkedbox = True
                Exit For
            End If
        Next
        If Not checkedbox Then
            log = "OP-0020 : No record is selected."
            logUAL()
            MsgBox(log)
            Return
        End If

        If (MsgBox("Confirm to save selected record(s) to your Favourite?", MsgBoxStyle.YesNo, "Add to Favourite") = vbNo) Then
            Return
        End If

        Dim sMsg As String
        Dim sLog As String

        Dim IDfieldlist As List(Of String) = New List(Of String)

        ' Messages collect in sMsg, so a blank form and duplicates are reported together in one
        ' box.
        sMsg = ""
        If (DataGridViewMDM.Rows.Count = 0) Then
            log = "OP-0020 : Blank form."
            logUAL()
            sMsg = sMsg & vbCrLf & log
        End If

        Dim transType As String = ""
        ' The type here is chosen by list position (0 TT, 1 INHOUSE, 2 Rentas, 3 GIRO), while the
        ' later loops compare ComboBoxMGEBPaymentType.Text. The list order and item texts must
        ' stay consistent for both to pick the same type.
        If ComboBoxMGEBPaymentType.SelectedIndex = 0 Then
            transType = "TT"
            paymentTypeMGEBTT.init()
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 2 Then
            transType = "Rentas"
            paymentTypeMGEBRentas.init()
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 1 Then
            transType = "InHouse"
            paymentTypeMGEBInhouse.init()
        ElseIf ComboBoxMGEBPaymentType.SelectedIndex = 3 Then
            transType = "Giro"
            paymentTypeMGEBGiro.init()
        End If

        Dim dupli As Boolean = False
        ' row counts every grid row, including unchecked ones, so row - 1 serves as the DataTable
        ' row index. This holds only while the grid shows the table's rows in the same order.
        Dim row = 0
        Dim column = 0
        sLog = ""
        For Each currentRow As DataGridViewRow In DataGridViewMDM.Rows
            row = row + 1
            column = 0
            If currentRow.IsNewRow Then
                Continue For
            End If
            If currentRow.Cells("mdmcheckbox").Value = 0 Then
                Continue For
            End If
            ' Cell colours are reset first, so yellow marks left by an earlier click are cleared;
            ' DBNull cells become empty strings.
            For Each item In currentRow.Cells
                item.Style.BackColor = Color.White
                If item.Value Is DBNull.Value Then
                    item.Value = ""
                End If
            Next

            If (transType = "TT") Then
                With paymentTypeMGEBTT
                    ' This is the reverse of the import mapping: column advances only over fields
                    ' that are not systemauto, and screencolumn records which table column fed
                    ' each field.
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    ' The id joins fields 1, 4, 35 and 32 as strings, e.g. "A", "B", "C", "D" give
                    ' "ABCD".
                    sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                End With
            ElseIf (transType = "Rentas") Then
                With paymentTypeMGEBRentas
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    ' Rentas uses field 41 where TT and GIRO use 35.
                    sLog = .dic(1).value + .dic(4).value + .dic(41).value + .dic(32).value
                End With
            ElseIf (transType = "InHouse") Then
                With paymentTypeMGEBInhouse
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    ' INHOUSE uses field 34 in the id.
                    sLog = .dic(1).value + .dic(4).value + .dic(34).value + .dic(32).value
                End With
            ElseIf (transType = "Giro") Then
                With paymentTypeMGEBGiro
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                End With
            End If
            ' IDfieldlist holds the ids seen in this click. The first row with an id stays white
            ' and each later row with the same id turns yellow.
            Try
                If (IDfieldlist.Contains(sLog)) Then
                    dupli = True
                    For Each itemX In currentRow.Cells
                        itemX.Style.BackColor = Color.Yellow
                    Next
                Else
                    IDfieldlist.Add(sLog)
                End If
            Catch ex As Exception
            End Try
        Next

        If dupli Then
            log = "OP-0030 : Duplicate Favourite Account."
            logUAL()
            sMsg = sMsg & vbCrLf & log
        End If

        ' Any collected message stops the handler before the favourites file is opened, so nothing
        ' is saved.
        If Not String.IsNullOrEmpty(sMsg) Then
            MsgBox(sMsg)
            Exit Sub
        End If

        Dim pathSource As String = root & "system\" & current_username & "_" & transType & "_mgebfavourite.crt"
        Dim sampleDic As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim field As String = ""
        Dim duplicate As Boolean = False

        ' enc_special is set for the fw calls below and cleared once the loops finish.
        enc_special = current_special
        row = 0
        For Each currentRow As DataGridViewRow In DataGridViewMDM.Rows
            row = row + 1
            If currentRow.IsNewRow Then
                Continue For
            End If
            If currentRow.Cells("mdmcheckbox").Value = 0 Then
                Continue For
            End If
            ' With no file yet there is nothing to match, so every checked row is skipped here and
            ' later inserted.
            If (File.Exists(pathSource)) Then
                column = 0
                If (ComboBoxMGEBPaymentType.Text = "Telegraphic Transfer (TT)") Then
                    With paymentTypeMGEBTT
                        For i As Integer = 1 To .maxfieldcount
                            If .dic(CShort(i)).systemauto Then

                            Else
                                .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                                .dic(CShort(i)).screencolumn = column
                                column = column + 1
                            End If
                        Next
                        sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                    End With
                ElseIf (ComboBoxMGEBPaymentType.Text = "INHOUSE") Then
                    With paymentTypeMGEBInhouse
                        For i As Integer = 1 To .maxfieldcount
                            If .dic(CShort(i)).systemauto Then

                            Else
                                .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                                .dic(CShort(i)).screencolumn = column
                                column = column + 1
                            End If
                        Next
                        sLog = .dic(1).value + .dic(4).value + .dic(34).value + .dic(32).value
                    End With
                ElseIf (ComboBoxMGEBPaymentType.Text = "Rentas") Then
                    With paymentTypeMGEBRentas
                        For i As Integer = 1 To .maxfieldcount
                            If .dic(CShort(i)).systemauto Then

                            Else
                                .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                                .dic(CShort(i)).screencolumn = column
                                column = column + 1
                            End If
                        Next
                        sLog = .dic(1).value + .dic(4).value + .dic(41).value + .dic(32).value
                    End With
                ElseIf (ComboBoxMGEBPaymentType.Text = "GIRO") Then
                    With paymentTypeMGEBGiro
                        For i As Integer = 1 To .maxfieldcount
                            If .dic(CShort(i)).systemauto Then

                            Else
                                .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                                .dic(CShort(i)).screencolumn = column
                                column = column + 1
                            End If
                        Next
                        sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                    End With
                End If
                ' An empty result means the id is not in the file. A non-empty one is later passed
                ' to UpdateRecord to locate the record to replace.
                field = CStr(fw.SeekRecord(pathSource, "id", sLog))
                If String.IsNullOrEmpty(field) Then
                Else
                    ' One answer covers every row. No leaves duplicate false, so existing records
                    ' stay untouched but new ids are still inserted. Yes sets duplicate true, and
                    ' every matching record is then updated.
                    If MsgBox("Duplicate record(s) found, would you like to update all?", MsgBoxStyle.YesNo) = vbNo Then
                        Exit For
                    End If
                    duplicate = True
                    Exit For
                End If
            End If
        Next

        row = 0
        For Each currentRow As DataGridViewRow In DataGridViewMDM.Rows
            row = row + 1
            If currentRow.IsNewRow Then
                Continue For
            End If
            If currentRow.Cells("mdmcheckbox").Value = 0 Then
                Continue For
            End If
            ' sampleDic is reused for each row and must be emptied first, because Dictionary.Add
            ' throws on a key that already exists.
            sampleDic.Clear()
            column = 0
            If (ComboBoxMGEBPaymentType.Text = "Telegraphic Transfer (TT)") Then
                With paymentTypeMGEBTT
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                    ' The record holds "id" plus keys "1" through maxfieldcount. It covers
                    ' systemauto fields too, whose values come from init rather than the grid, and
                    ' & "" turns Nothing into "".
                    sampleDic.Add("id", sLog)
                    For da As Integer = 1 To .maxfieldcount
                        sampleDic.Add(CStr(da) & "", .dic(CShort(da)).value & "")
                    Next
                End With
            ElseIf (ComboBoxMGEBPaymentType.Text = "INHOUSE") Then
                With paymentTypeMGEBInhouse
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    sLog = .dic(1).value + .dic(4).value + .dic(34).value + .dic(32).value
                    sampleDic.Add("id", sLog)
                    For da As Integer = 1 To .maxfieldcount
                        sampleDic.Add(CStr(da) & "", .dic(CShort(da)).value & "")
                    Next
                End With
            ElseIf (ComboBoxMGEBPaymentType.Text = "Rentas") Then
                With paymentTypeMGEBRentas
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    sLog = .dic(1).value + .dic(4).value + .dic(41).value + .dic(32).value
                    sampleDic.Add("id", sLog)
                    For da As Integer = 1 To .maxfieldcount
                        sampleDic.Add(CStr(da) & "", .dic(CShort(da)).value & "")
                    Next
                End With
            ElseIf (ComboBoxMGEBPaymentType.Text = "GIRO") Then
                With paymentTypeMGEBGiro
                    For i As Integer = 1 To .maxfieldcount
                        If .dic(CShort(i)).systemauto Then

                        Else
                            .dic(CShort(i)).value = currentTable.Rows(row - 1)(column).ToString()
                            .dic(CShort(i)).screencolumn = column
                            column = column + 1
                        End If
                    Next
                    sLog = .dic(1).value + .dic(4).value + .dic(35).value + .dic(32).value
                    sampleDic.Add("id", sLog)
                    For da As Integer = 1 To .maxfieldcount
                        sampleDic.Add(CStr(da) & "", .dic(CShort(da)).value & "")
                    Next
                End With
            End If
            ' A new id is inserted. An existing id is overwritten only if the user chose to
            ' update, otherwise that row is skipped.
            If (File.Exists(pathSource)) Then
                field = CStr(fw.SeekRecord(pathSource, "id", sLog))
                If String.IsNullOrEmpty(field) Then
                    fw.InsertRecord(pathSource, sampleDic)
                Else
                    If (duplicate) Then
                        fw.UpdateRecord(pathSource, field, sampleDic)
                    End If
                End If
            Else
                fw.InsertRecord(pathSource, sampleDic)
            End If
        Next

        enc_special = ""
        log = "OP-0034 : All the non-duplicated lines added as favourite."
        MsgBox(log)
        logUAL()

        ' The favourites grid is reloaded so it shows the inserted and updated records.
        LoadGridMGeBFavourite()

    End Sub

End Class
