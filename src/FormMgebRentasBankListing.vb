''' <summary>
''' Lists the entries of options_rentasb, skipping the key "Field", as key and value rows in
''' DataGridViewRBI. On activation the filter box is cleared and focused and every row is reloaded;
''' each edit of the box rebuilds the grid with only the rows whose key or value contains its text,
''' ignoring case.
''' </summary>
Public Class FormMgebRentasBankListing
    Private Sub FormMgebRentasBankListing_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ' Shown beside the main window, Mono's window is not made the active one, so Activated, which
    ' fills the list, waited for a click; Windows activates a form that is shown.
    Private Sub FormMgebRentasBankListing_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Activate()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        DataGridViewRBI.Rows.Clear()
        For Each id In options_rentasb.Keys
            Dim info(2) As String

            info(0) = id
            info(1) = options_rentasb(id)

            If info(0) = "Field" Then
                Continue For
            Else
                For i As Integer = 0 To 1
                    ' Nothing becomes an empty string here so the ToUpper calls below cannot fail
                    ' on a missing value.
                    If info(i) Is Nothing Then
                        info(i) = ""
                    End If
                Next

                ' An empty box keeps every row; typing "ab" keeps a key such as "xAbc".
                If TextBox1.Text.Length > 0 AndAlso Not _
                             (info(0).ToUpper.Contains(TextBox1.Text.ToUpper) Or
                             info(1).ToUpper.Contains(TextBox1.Text.ToUpper)) Then
                    Continue For
                End If

                DataGridViewRBI.Rows.Add(info)

            End If

        Next

    End Sub

    Private Sub FormMgebRentasBankListing_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Clearing a non-empty box also fires TextChanged, whose fill is then redone below.
        TextBox1.Text = ""
        TextBox1.Select()
        DataGridViewRBI.Rows.Clear()
        For Each id In options_rentasb.Keys
            Dim info(2) As String

            info(0) = id
            info(1) = options_rentasb(id)

            If info(0) = "Field" Then
                Continue For
            Else
                DataGridViewRBI.Rows.Add(info)
            End If

        Next
    End Sub

End Class
