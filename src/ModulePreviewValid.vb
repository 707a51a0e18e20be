''' <summary>
''' Moves grid contents through a DataTable and builds row validation messages. ToDataTable reads a
''' grid into a table whose columns are named by header text. ToDataGridView writes the table back
''' into another grid cell by cell by column position, and DataGridViewToDataGridView chains the
''' two. valid_decimal and valid_string return one "label | message" line per failed rule, or an
''' empty string when the value passes.
''' </summary>
Module ModulePreviewValid
    Public Function ToDataTable(ByVal dataGridView1 As DataGridView) As DataTable
        Dim dataTable As DataTable = New DataTable()

        For Each column As DataGridViewColumn In dataGridView1.Columns
            ' Column names come from header text; a repeated header makes DataTable.Columns.Add
            ' throw.
            dataTable.Columns.Add(column.HeaderText)
        Next

        For Each row As DataGridViewRow In dataGridView1.Rows
            ' Skips the grid's blank entry row so it is not copied as data.
            If row.IsNewRow() Then Continue For
            dataTable.Rows.Add()

            For Each cell As DataGridViewCell In row.Cells
                ' Cells are placed by ColumnIndex, so table column order follows the grid's column
                ' index order.
                dataTable.Rows(dataTable.Rows.Count - 1)(cell.ColumnIndex) = cell.Value
            Next
        Next

        Return dataTable

    End Function
    ''' <summary>
    ''' Existing rows are cleared first. The target grid must already have at least as many columns
    ''' as the table, because field i goes to Cells(i).
    ''' </summary>
    Public Sub ToDataGridView(ByRef dt As DataTable, ByRef datagridview1 As DataGridView)

        datagridview1.Rows.Clear()

        For Each drow As DataRow In dt.Rows
            Dim rownew As Integer = datagridview1.Rows.Add()
            For i As Integer = 0 To drow.ItemArray.Length - 1
                datagridview1.Rows(rownew).Cells(i).Value = drow(i)
            Next

        Next
    End Sub
    Public Sub DataGridViewToDataGridView(ByRef datagridviewfrom As DataGridView, ByRef datagridviewto As DataGridView)

        Dim dt As DataTable
        dt = ToDataTable(datagridviewfrom)
        ToDataGridView(dt, datagridviewto)
    End Sub
    Function valid_decimal(ByVal label As String, ByVal v As Object) As Object
        Dim str As String = ""
        If v IsNot Nothing Then
            str = v.ToString()
        End If
        Dim strMessage As String = ""
        ' Nothing becomes "", which hasWildDigits rejects, so a missing value is reported as
        ' invalid.
        Dim WildDigit As Boolean = hasWildDigits(str)
        If WildDigit = True Then
            strMessage = strMessage + label + " | " + label + " is invalid." + vbNewLine
        End If

        Return strMessage
    End Function

    Function valid_string(ByVal label As String, ByVal v As Object, ByVal length As Integer, ByVal required As Boolean)

        Dim str As String = ""
        Dim lcPattern2 As String = "[^0-9]"
        Dim lcPattern As String = "[^a-zA-Z0-9 '/+@._-]"
        If v IsNot Nothing Then
            str = v.ToString()
        End If

        Dim strMessage As String = ""
        Dim WildDigit As Boolean
        If str.Length > length Then
            strMessage = strMessage + label + " | " + label + " is exceed " & length & " characters." + vbNewLine
        End If

        ' A single-character value is reported as missing, because at least two characters are
        ' needed.
        If required And str.Length < 2 Then
            strMessage = strMessage + label + " | " + label + " is a mandatory field." + vbNewLine
        End If
        ' Ref-1 and Ref-2 use their own set, which adds ' / @ and _ but drops ( ) : , compared
        ' with hasWildCharacters.
        If label = "Ref-1" Or label = "Ref-2" Then
            If System.Text.RegularExpressions.Regex.IsMatch(str, lcPattern) Then
                strMessage = strMessage + label + " | " + label + " has prohibited characters." + vbNewLine
            End If
        Else
            WildDigit = hasWildCharacters(str, False)
            If WildDigit = True Then
                strMessage = strMessage + label + " | " + label + " has prohibited characters." + vbNewLine
            End If
        End If

        ' New IC is checked by both the general character test and this digits-only test, so one
        ' value can produce two messages.
        If label = "New IC" Then
            If System.Text.RegularExpressions.Regex.IsMatch(str, lcPattern2) Then
                strMessage = strMessage + label + " | " + label + " only allow numeric." + vbNewLine
            End If
        End If
        Return strMessage
    End Function


End Module
