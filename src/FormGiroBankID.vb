' Lists the entries of options_rbi in a grid, one row per key, and narrows the list as the user
' types into TextBox1. Activation clears the search and refills the grid unfiltered.
Imports System.Windows.Forms

Public Class FormGiroBankID
    Private Sub FormGiroBankID_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        DataGridViewRBI.Rows.Clear()
        For Each idx As String In options_rbi.Keys
            Dim temp_r(3) As String
            Dim valss As String = options_rbi.Item(idx)
            Dim split() As String = valss.Split("-")
            temp_r(0) = idx
            ' After this loop, column 1 holds the first dash-separated piece and column 2 the
            ' last, so "A-B-C" gives "A" and "C". A value without a dash fills both columns with
            ' the same text.
            For i As Integer = 0 To split.Length - 1
                temp_r(1) = split(0)
                temp_r(2) = split(i)
            Next
            For i As Integer = 0 To 2
                If temp_r(i) Is Nothing Then
                    temp_r(i) = ""
                End If
            Next
            If temp_r(0) = "Field" Then
                Continue For
            End If
            If TextBox1.Text.Length > 0 Then

                ' Keeps a row only if the search text appears, ignoring case, in the key or in
                ' either piece.
                If Not temp_r(0).ToUpper.Contains(TextBox1.Text.ToUpper) And Not temp_r(1).ToUpper.Contains(TextBox1.Text.ToUpper) And Not temp_r(2).ToUpper.Contains(TextBox1.Text.ToUpper) Then
                    Continue For
                End If
            End If
            DataGridViewRBI.Rows.Add(temp_r)

        Next
    End Sub

    Private Sub FormGiroBankID_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Clearing the search first means every entry except "Field" is listed when the form
        ' becomes active.
        TextBox1.Text = ""
        TextBox1.Select()
        DataGridViewRBI.Rows.Clear()
        For Each idx As String In options_rbi.Keys
            Dim temp_r(3) As String
            Dim valss As String = options_rbi.Item(idx)
            Dim split() As String = valss.Split("-")
            temp_r(0) = idx
            For i As Integer = 0 To split.Length - 1
                temp_r(1) = split(0)
                temp_r(2) = split(i)
            Next
            If temp_r(0) = "Field" Then
                Continue For
            End If
            DataGridViewRBI.Rows.Add(temp_r)
        Next
    End Sub
End Class
