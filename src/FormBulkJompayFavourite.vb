''' <summary>
''' A data-entry grid for bulk entries that the user fills by pasting tab-separated clipboard text
''' with Ctrl+V, starting at the current cell. Pasting adds rows as needed, writes each line across
''' the columns, enables the preview button and reformats column 2 to two decimals. Preview hands
''' this grid and the preview form's grid to ModulePreviewValid, sets the preview's p to this form
''' and shows it modally.
''' </summary>
Public Class FormBulkJompayFavourite

    Private Sub ButtonPDMFclose_Click(sender As Object, e As EventArgs) Handles ButtonPDMFclose.Click
        DataGridViewJDMF.Rows.Clear()
        Me.Close()
    End Sub

    Private Sub FormBulkJompayFavourite_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ButtonJDMFpreview_Click(sender As Object, e As EventArgs) Handles ButtonJDMFpreview.Click
        ModulePreviewValid.DataGridViewToDataGridView(DataGridViewJDMF, FormBulkJompayFPreview.DataGridViewJDMF)
        ' p is set before ShowDialog so the preview holds a reference to this form while it is
        ' open.
        FormBulkJompayFPreview.p = Me
        FormBulkJompayFPreview.ShowDialog(Me)
    End Sub

    Private Sub DataGridViewJDMF_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewJDMF.KeyDown
        ' CurrentCellAddress gives -1 coordinates when there is no current cell, so the next check
        ' stops there.
        Dim intY As Integer = DataGridViewJDMF.CurrentCellAddress.Y
        Dim intX As Integer = DataGridViewJDMF.CurrentCellAddress.X
        If intY < 0 Or intX < 0 Then Exit Sub
        Dim cell As DataGridViewCell = DataGridViewJDMF.Rows(intY).Cells(intX)
        ' A cell being edited keeps its own Delete and paste behaviour.
        If cell.IsInEditMode Then Exit Sub

        If e.KeyCode = Keys.Delete Then
            DataGridViewJDMF.Rows(intY).Cells(intX).Value = ""
        ElseIf (e.Control = True AndAlso e.KeyCode = Keys.V) Then

            If intY < 0 Then
                intY = 0
            End If
            If intX < 0 Then
                intX = 0
            End If

            Try
                Dim boolDecimal As Boolean = False
                ' Only CR is split on, so the LF of a CRLF stays at the start of the next piece.
                ' For example "a\tb\r\nc\r\n" gives "a\tb", "\nc" and "", and the empty piece is
                ' skipped below.
                Dim strRows As String() = Clipboard.GetText().Split(Chr(13))

                Dim intReCountY As Integer = intY
                Dim intReCountX As Integer = intX
                For Each row As String In strRows
                    If row.Trim.ToString = "" Then
                    Else
                        intReCountY += 1
                        ' Grows the grid before any writes. Pasting two lines at row 5 of a 6-row
                        ' grid adds rows until there are 8.
                        If Not intReCountY < DataGridViewJDMF.Rows.Count Then DataGridViewJDMF.Rows.Add()
                    End If
                Next

                intReCountY = intY
                For Each row As String In strRows
                    If row.Trim.ToString = "" Then
                    Else
                        intReCountX = intX
                        ' Fields past the last grid column are dropped.
                        For Each column As String In row.Trim(Chr(10), Chr(13)).Split(Chr(9))
                            If intReCountX < DataGridViewJDMF.Columns.Count Then
                                DataGridViewJDMF.Rows(intReCountY).Cells(intReCountX).Value = column
                            Else
                                Exit For
                            End If
                            intReCountX += 1
                        Next
                        ' Preview is enabled only when at least one non-blank line was pasted.
                        ButtonJDMFpreview.Enabled = True
                        ButtonJDMFpreview.BackColor = Color.MidnightBlue
                        intReCountY += 1
                    End If
                Next

                ' Every row is reformatted, not just the pasted ones. For example "1234.5" becomes
                ' "1234.50" with no digit grouping. Text that cannot convert to Double is left
                ' unchanged by the inner Catch.
                For Each rowb As DataGridViewRow In DataGridViewJDMF.Rows
                    If Not IsDBNull(rowb.Cells(2).Value) Then
                        If Not String.IsNullOrEmpty(rowb.Cells(2).Value) Then
                            Try
                                Dim AmountD As Double = rowb.Cells(2).Value
                                rowb.Cells(2).Value = FormatNumber(AmountD, 2, , , TriState.False)
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Any other failure, such as reading the clipboard, is shown to the user, and rows
                ' written before it stay in the grid.
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    Private Sub DataGridViewJDMF_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewJDMF.CellContentClick

    End Sub
End Class
