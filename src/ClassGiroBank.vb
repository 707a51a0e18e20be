''' <summary>
''' One entry of the bank's GiroSwiftList (routing number → "bank;abbr;bic1[;bic2[;bic3]]").
''' </summary>
Public Class ClassGiroBank
    Public routing_number As String
    Public participating_bank As String
    Public bank_abbreviation As String
    Public bic_code1 As String
    Public bic_code2 As String
    Public bic_code3 As String
End Class
