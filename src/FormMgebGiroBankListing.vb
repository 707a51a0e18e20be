Public Class FormMgebGiroBankListing
    Private Sub FormMgebGiroBankListing_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ' Shown beside the main window, Mono's window is not made the active one, so Activated, which
    ' fills the list, waited for a click; Windows activates a form that is shown.
    Private Sub FormMgebGiroBankListing_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Activate()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        DataGridViewRBI.Rows.Clear()
        For Each idx In options_girob.Keys

            Dim options_row(6) As String

            options_row(0) = options_girob(idx).routing_number
            options_row(1) = options_girob(idx).participating_bank
            options_row(2) = options_girob(idx).bank_abbreviation
            options_row(3) = options_girob(idx).bic_code1
            For i As Integer = 0 To 3
                ' Blank any missing value so the ToUpper and Contains calls below never meet
                ' Nothing. Only the grid's four columns: Mono throws on a value past them.
                If options_row(i) Is Nothing Then options_row(i) = ""
            Next

            ' An empty filter keeps every bank; otherwise a row stays only if one of its four
            ' fields contains the text, compared in upper case.
            If TextBox1.Text.Length > 0 Then
                If Not options_row(0).ToUpper.Contains(TextBox1.Text.ToUpper) And Not options_row(1).ToUpper.Contains(TextBox1.Text.ToUpper) _
                And Not options_row(2).ToUpper.Contains(TextBox1.Text.ToUpper) And Not options_row(3).ToUpper.Contains(TextBox1.Text.ToUpper) Then
                    Continue For
                End If
            End If

            DataGridViewRBI.Rows.Add(options_row)

        Next
    End Sub

    Private Sub FormMgebGiroBankListing_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Clearing the box raises TextChanged only when it held text, so the grid is rebuilt below
        ' in every case.
        TextBox1.Text = ""
        TextBox1.Select()
        DataGridViewRBI.Rows.Clear()
        For Each idx In options_girob.Keys

            Dim options_row(6) As String

            options_row(0) = options_girob(idx).routing_number
            options_row(1) = options_girob(idx).participating_bank
            options_row(2) = options_girob(idx).bank_abbreviation
            options_row(3) = options_girob(idx).bic_code1

            DataGridViewRBI.Rows.Add(options_row)

        Next
    End Sub
End Class
