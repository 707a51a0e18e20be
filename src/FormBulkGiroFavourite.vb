''' <summary>
''' A form whose grid is filled by pasting tab-separated clipboard text and then handed to a preview
''' form. Ctrl+V writes each non-blank clipboard line into its own row, starting at the current
''' cell. It adds rows when the paste runs past the end of the grid and turns on the preview button.
''' Delete blanks one cell. After each paste the third column is reformatted as a two-decimal
''' number. The preview button copies the grid into FormBulkGiroFPreview, gives that form a
''' reference back to this one, and shows it modally.
''' </summary>
Public Class FormBulkGiroFavourite

    Private Sub ButtonPDMFgrbi_Click(sender As Object, e As EventArgs) Handles ButtonPDMFgrbi.Click
        FormGiroBankID.ShowDialog(Me)
    End Sub

    Private Sub ButtonPDMFclose_Click(sender As Object, e As EventArgs) Handles ButtonPDMFclose.Click
        DataGridViewPDMF.Rows.Clear()
        Me.Close()

    End Sub

    Private Sub DataGridViewPDMF_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewPDMF.KeyDown
        Dim rowIndex As Integer = DataGridViewPDMF.CurrentCellAddress.Y
        Dim columnIndex As Integer = DataGridViewPDMF.CurrentCellAddress.X

        Dim selectedCell As DataGridViewCell
        ' CurrentCellAddress reports -1 when there is no current cell, so keys are ignored then.
        If rowIndex < 0 Or columnIndex < 0 Then Exit Sub
        selectedCell = DataGridViewPDMF.Rows(rowIndex).Cells(columnIndex)
        ' While a cell is being edited, Delete and Ctrl+V are left to the cell's own editor.
        If selectedCell.IsInEditMode Then Return
        If e.KeyCode = Keys.Delete Then
            DataGridViewPDMF.Rows(rowIndex).Cells(columnIndex).Value = ""

        ElseIf e.Control AndAlso e.KeyCode = Keys.V Then
            If rowIndex < 0 Then
                rowIndex = 0
            End If
            If columnIndex < 0 Then
                columnIndex = 0
            End If

            Try

                Dim DelimChar As Char = ControlChars.Tab
                ' Splitting CRLF text on CR leaves an LF at the start of each later piece, which
                ' is trimmed when the fields are split. Blank pieces, such as the one after a
                ' final newline, are skipped in both passes.
                Dim AllCopiedEntries = Clipboard.GetText.Split(ControlChars.Cr)
                Dim currRow As Integer = rowIndex
                Dim currCol As Integer = columnIndex
                ' The first pass only adds rows, so every row the second pass writes to already
                ' exists.
                For Each entries As String In AllCopiedEntries
                    If entries.Trim.ToString <> "" Then
                        currRow += 1
                        If currRow >= DataGridViewPDMF.Rows.Count Then
                            DataGridViewPDMF.Rows.Add()
                        End If
                    End If
                Next
                currRow = rowIndex
                For Each entries As String In AllCopiedEntries
                    If entries.Trim.ToString <> "" Then
                        currCol = columnIndex
                        Dim singleEntry = entries.Trim(ControlChars.Lf).Split(DelimChar)
                        For Each singleData As String In singleEntry
                            ' Fields go left to right from the starting column, and any fields
                            ' beyond the last column are dropped.
                            If currCol < DataGridViewPDMF.Columns.Count Then
                                DataGridViewPDMF.Rows(currRow).Cells(currCol).Value = singleData

                            Else
                                Exit For
                            End If
                            currCol += 1
                        Next
                        ButtonPDMFpgf.Enabled = True
                        ButtonPDMFpgf.BackColor = Color.MidnightBlue

                        currRow += 1
                    End If
                Next
                ' Column index 2 is rewritten with two decimals, and negatives are shown without
                ' parentheses. Values that CDbl cannot convert are left as pasted.
                For Each row As DataGridViewRow In DataGridViewPDMF.Rows
                    If Not IsDBNull(row.Cells(2).Value) Then
                        If Not String.IsNullOrEmpty(row.Cells(2).Value) Then
                            Try
                                Dim cellValue As Double = CDbl(row.Cells(2).Value)
                                row.Cells(2).Value = FormatNumber(cellValue, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next


            Catch ex As Exception
                ' Failures elsewhere in the paste, such as reading the clipboard, are shown to the
                ' user rather than thrown.
                MessageBox.Show(ex.Message, My.Application.Info.Title,
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub
    Private Sub ButtonPDMFpgf_Click(sender As Object, e As EventArgs) Handles ButtonPDMFpgf.Click
        DataGridViewToDataGridView(DataGridViewPDMF, FormBulkGiroFPreview.DataGridViewPDMF)
        ' The preview form gets this form as p before it is shown modally.
        FormBulkGiroFPreview.p = Me
        FormBulkGiroFPreview.ShowDialog(Me)

    End Sub

    Private Sub DataGridViewPDMF_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDMF.CellContentClick

    End Sub
End Class
