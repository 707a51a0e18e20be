''' <summary>
''' Fills the grid on load with three fixed rows, each holding a number, a three-letter code and two
''' party labels, after clearing any existing rows.
''' </summary>
Public Class FormMgebBankChargesListing

    Private Sub FormMgebBankChargesListing_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DataGridViewRBI.Rows.Clear()
        DataGridViewRBI.Rows.Add("1", "SHA", "Applicant", "Beneficiary")
        DataGridViewRBI.Rows.Add("2", "BEN", "Beneficiary", "Beneficiary")
        DataGridViewRBI.Rows.Add("3", "OUR", "Applicant", "Applicant")

    End Sub

End Class
