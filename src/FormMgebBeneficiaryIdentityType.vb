''' <summary>
''' Clears the grid on load and adds four identity-type descriptions, one per row, in the same order
''' as the numbered list in the comment below.
''' </summary>
Public Class FormMgebBeneficiaryIdentityType

    Private Sub FormMgebBeneficiaryIdentityType_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ''=======================================================================================================================
        '   grbi_bankid , 
        '   xx,  Description
        '   ----------------
        '   1,  NEW IC
        '   2,  OLD IC
        '   3,  Business Registration Number
        '   4,  Police ID/ Army ID/ Passport No
        ''=======================================================================================================================

        DataGridViewRBI.Rows.Clear()
        Dim row(1) As String

        ' Each Add passes a single value, so only the first cell of each row is filled, and the
        ' numbers in the comment match only the row order.
        DataGridViewRBI.Rows.Add("NEW IC")
        DataGridViewRBI.Rows.Add("OLD IC")
        DataGridViewRBI.Rows.Add("Business Registration Number")
        DataGridViewRBI.Rows.Add("Police ID/Army ID/Passport No")

    End Sub

End Class
