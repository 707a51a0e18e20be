''' <summary>
''' Models one ObjMgebTT payment row as 104 numbered fields in dic, the last of which selects
''' remittance (1) or debit (2). init must run before anything else: it builds the fields, presets
''' field 104 to 1 and marks Blank fields systemauto. validate trims every field and derives the
''' Payment Method in field 2 from the currency through options_ttb. It then runs each
''' non-systemauto field's own validate and applies cross-field rules, setting iserror and returning
''' the joined messages. ToCSV writes the row, dropping field 104 when it is 1; two plain
''' string-holder classes follow.
''' </summary>
Public Class ObjMgebTT
    Public dic As New Dictionary(Of Int16, ObjMgebDataType)
    Public line As Int32 = 0

    ''' <summary>
    ''' Must match init's count; when field 104 is 1, ToCSV emits only 103 columns.
    ''' </summary>
    Public maxfieldcount As Integer = 104
    ''' <summary>
    ''' Fields 1 to 103 are quoted, with inner quotes doubled, and each is followed by a comma.
    ''' Removing from the last comma drops that trailing comma, so when field 104 is 1 the line ends
    ''' after field 103; any other value is written as a quoted 104th column.
    ''' </summary>
    Function ToCSV() As String
        Dim str As String = ""
        For i As Integer = 1 To maxfieldcount - 1
            str += """" & dic(i).value.Replace("""", """""") & ""","
        Next
        If dic(maxfieldcount).value = "1" Then
            str = str.Remove(str.LastIndexOf(",")) & vbCrLf
        Else
            str += """" & dic(maxfieldcount).value & """" & vbCrLf
        End If
        Return str
    End Function

    ''' <summary>
    ''' Field 2 is written here from options_ttb before the per-field checks run, so validate must
    ''' run before ToCSV for the payment method to be filled.
    ''' </summary>
    Function validate() As String
        Dim str As String = ""

        ' Trims all fields, systemauto ones included, so the currency and type checks below
        ' compare trimmed values.
        For i As Integer = 1 To maxfieldcount
            dic(i).value = dic(i).value.Trim
        Next

        If Not dic(1).value = "69001000" Then
            str += dic(1).name & " is invalid." & vbCrLf
            dic(1).iserror = True
        End If

        Dim ccy_remittance = "|JPY||HKD||THB||SGD||GBP||USD ||EUR||AUD||CNY||CHF||KRW||IDR||INR||PHP||TWD||VND||MYR|"

        ' Upper-casing must leave the value unchanged; for "usd" it does not, so the
        ' capital-letter message is added and field 2 is not derived.
        Dim checkCapital = dic(5).value.ToUpper.Equals(dic(5).value)

        If Not checkCapital Then
            str += "Remittance Currency is invalid. Please enter in Capital Letter" & vbCrLf
            dic(5).iserror = True
        Else
            ' Field 104 chooses the branch before its own 1/2 check below, so any value other than
            ' 1 takes the debit path.
            If dic(104).value = "1" Then
                If Not ccy_remittance.Contains(dic(5).value) Then
                    str += "The Remittance Currency is not register in the payment method group. Please contact Dormeria Bank customer services" & vbCrLf
                    dic(5).iserror = True
                End If
                ' Each options_ttb key without "Debit" whose value contains the currency becomes
                ' the Payment Method; when several keys match, the last one visited wins.
                For Each a In options_ttb.Keys
                    If Not a.Contains("Debit") Then
                        If options_ttb(a).Contains(dic(5).value) Then
                            dic(2).value = a
                        End If
                    End If
                Next
            Else
                ' The debit path allows a shorter list of nine currencies and considers only keys
                ' containing Debit.
                ccy_remittance = "|JPY||HKD||THB||SGD||GBP||USD||EUR||AUD||CNY|"
                If Not ccy_remittance.Contains(dic(5).value) Then
                    str += "The Remittance Currency is not register in the payment method group. Please contact Dormeria Bank customer services" & vbCrLf
                    dic(5).iserror = True
                End If
                For Each a In options_ttb.Keys
                    If a.Contains("Debit") Then
                        If options_ttb(a).Contains(dic(5).value) Then
                            dic(2).value = a
                        End If
                    End If
                Next
            End If
        End If

        ' An empty Payment Method means no key was matched above, for example when the currency
        ' was rejected or not in capitals; the message is attached to the currency field.
        If dic(2).value = "" Then
            str += "The Remittance Currency is not register in the payment method group. Please contact Dormeria Bank customer services" & vbCrLf
            dic(5).iserror = True
        End If

        ' Second pass: trims again and runs each non-systemauto field's own validate, so field
        ' messages follow the currency messages.
        For i As Integer = 1 To maxfieldcount
            dic(i).value = dic(i).value.Trim
            If dic(i).systemauto Then Continue For
            Dim checkresult = dic(i).validate
            If checkresult.Length > 0 Then str += checkresult
        Next

        ' JPY amounts go through hasWildDigits_nodot as a whole and skip the decimal rules. Other
        ' currencies must have a dot in the third-last position, pass their last two characters
        ' through hasWildDigits_nodot, be numeric and not exceed 1000000. For example, 1000000.00
        ' passes while 1000000.01 fails the cap.
        If hasWildDigits_nodot(dic(6).value) And dic(5).value = "JPY" Then
            str += dic(6).name & " is invalid." & vbCrLf
            dic(6).iserror = True
        ElseIf dic(5).value <> "JPY" Then
            If String.IsNullOrEmpty(dic(6).value) = False Then
                ' Two characters or fewer cannot hold a dot and two decimals, so the value fails.
                If dic(6).value.Count > 2 Then
                    If hasWildDigits_nodot(dic(6).value.Substring(dic(6).value.Count - 2, 2)) Then
                        str += dic(6).name & " is invalid." & vbCrLf
                        dic(6).iserror = True
                    ElseIf dic(6).value.Substring(dic(6).value.Count - 3, 1) <> "." Then
                        str += dic(6).name & " is invalid." & vbCrLf
                        dic(6).iserror = True
                    ElseIf Not IsNumeric(dic(6).value) OrElse CDbl(dic(6).value) > 1000000 Then
                        str += dic(6).name & " is invalid." & vbCrLf
                        dic(6).iserror = True
                    End If
                Else
                    str += dic(6).name & " is invalid." & vbCrLf
                    dic(6).iserror = True
                End If
            Else
                str += dic(6).name & " is invalid." & vbCrLf
                dic(6).iserror = True
            End If
        End If

        ' Foreign Exchange is optional; a given value must appear in the 0/1 list.
        Dim ccyControlChar = "|0||1|"
        If (dic(13).value.Length > 0 And Not ccyControlChar.Contains(dic(13).value)) Then
            str += dic(13).name & " is invalid." & vbCrLf
            dic(13).iserror = True
        End If

        Dim sRR As String = "Resident"
        Dim sNRR As String = "Non Resident"

        ' Residence status may be empty; otherwise it must equal Resident or Non Resident exactly.
        If Not dic(72).value = "" Then
            If Not dic(72).value = sRR Then
                If Not dic(72).value = sNRR Then
                    str += dic(72).name & " is invalid. Please enter value of Resident or Non Resident only." & vbCrLf
                    dic(72).iserror = True
                End If
            End If
        End If
        ' Bank Charges must be found in the 1/2/3 list.
        ccyControlChar = "|1||2||3|"
        If Not ccyControlChar.Contains(dic(83).value) Then
            str += dic(83).name & " is invalid." & vbCrLf
            dic(83).iserror = True
        End If

        ' Confirms the selector that already chose the currency branch above.
        ccyControlChar = "|1||2|"
        If Not ccyControlChar.Contains(dic(104).value) Then
            str += dic(104).name & " is invalid. Enter value either 1: Remittance or 2: Debit." & vbCrLf
            dic(104).iserror = True
        End If

        ' At least one beneficiary account form is needed; both fields are flagged when both are
        ' empty after trimming.
        If String.IsNullOrEmpty(dic(33).value) And String.IsNullOrEmpty(dic(32).value) Then
            str += "Please enter value for Beneficiary Account No or Beneficiary Account No (IBAN CODE)" & vbCrLf
            dic(33).iserror = True
            dic(32).iserror = True
        End If

        Return str
    End Function

    Sub init()
        For i As Integer = 1 To maxfieldcount
            ' Keys 1 to 104 must all exist before validate or ToCSV index them.
            dic.Add(i, New ObjMgebDataType)
        Next
        dic(1).name = "Branch Code"
        dic(1).datatype = "Numeric"
        dic(1).maxlength = 8
        dic(1).required = True

        dic(2).name = "Payment Method"
        dic(2).maxlength = 48
        dic(2).required = True
        ' No preset value here; validate fills it from options_ttb.
        dic(2).systemauto = True

        dic(3).name = "Template Name"
        dic(3).maxlength = 48

        dic(4).name = "Debit Account No"
        dic(4).datatype = "Numeric"
        dic(4).maxlength = 10
        dic(4).required = True

        dic(5).name = "Remittance Currency"
        dic(5).maxlength = 3
        dic(5).fixedlength = 3
        dic(5).required = True

        dic(6).name = "Amount"
        dic(6).datatype = "Numeric"
        dic(6).maxlength = 15
        dic(6).required = True

        dic(7).name = "Value Date"
        dic(7).datatype = "Date"
        dic(7).maxlength = 8
        dic(7).required = True

        dic(8).name = "Blank"

        dic(9).name = "Blank"

        dic(10).name = "Today or Spot Contract Number"
        dic(10).maxlength = 12

        dic(11).name = "Blank"

        dic(12).name = "Blank"

        dic(13).name = "Foreign Exchange"
        dic(13).datatype = "Numeric"
        dic(13).maxlength = 1

        dic(14).name = "Blank"

        dic(15).name = "Blank"

        dic(16).name = "Contract Number 1"
        dic(16).maxlength = 12

        dic(17).name = "Contract Number 2"
        dic(17).maxlength = 12

        dic(18).name = "Contract Number 3"
        dic(18).maxlength = 12

        dic(19).name = "Contract Number 4"
        dic(19).maxlength = 12

        dic(20).name = "Contract Number 5"
        dic(20).maxlength = 12

        dic(21).name = "Blank"

        dic(22).name = "Blank"

        dic(23).name = "Blank"

        dic(24).name = "Blank"

        dic(25).name = "Blank"

        dic(26).name = "Blank"

        dic(27).name = "Blank"

        dic(28).name = "Blank"

        dic(29).name = "Blank"

        dic(30).name = "Blank"

        dic(31).name = "Blank"

        dic(32).name = "Beneficiary Account No"
        dic(32).maxlength = 34

        dic(33).name = "Beneficiary Account No (IBAN CODE)"
        dic(33).maxlength = 34

        dic(34).name = "Blank"

        dic(35).name = "Beneficiary's Name & Address 1"
        dic(35).required = True
        dic(35).maxlength = 35

        dic(36).name = "Beneficiary's Name & Address 2"
        dic(36).maxlength = 35

        dic(37).name = "Beneficiary's Name & Address 3"
        dic(37).maxlength = 35

        dic(38).name = "Beneficiary's Name & Address 4"
        dic(38).maxlength = 35

        dic(39).name = "Blank"

        dic(40).name = "Blank"

        dic(41).name = "Blank"

        dic(42).name = "Blank"

        dic(43).name = "Blank"

        dic(44).name = "Blank"

        dic(45).name = "Blank"

        dic(46).name = "SWIFT BIC(Bene Bank)"
        dic(46).required = True
        dic(46).maxlength = 11

        dic(47).name = "Blank"

        dic(48).name = "Blank"

        dic(49).name = "Blank"

        dic(50).name = "Beneficiary Bank Name & Address 1"
        dic(50).required = False
        dic(50).maxlength = 35
        dic(50).datatype = "BeneName"

        dic(51).name = "Beneficiary Bank Name & Address 2"
        dic(51).required = False
        dic(51).maxlength = 35

        dic(52).name = "Beneficiary Bank Name & Address 3"
        dic(52).required = False
        dic(52).maxlength = 35

        dic(53).name = "Beneficiary Bank Name & Address 4"
        dic(53).required = False
        dic(53).maxlength = 35

        dic(54).name = "Blank"

        dic(55).name = "Blank"

        dic(56).name = "Blank"

        dic(57).name = "Blank"

        dic(58).name = "Blank"

        dic(59).name = "Blank"

        dic(60).name = "SWIFT (Intermediary Bank)"
        dic(60).maxlength = 11

        dic(61).name = "Blank"

        dic(62).name = "Blank"

        dic(63).name = "Blank"

        dic(64).name = "Intermediary Bank Name and Address 1"
        dic(64).maxlength = 35

        dic(65).name = "Intermediary Bank Name and Address 2"
        dic(65).maxlength = 35

        dic(66).name = "Intermediary Bank Name and Address 3"
        dic(66).maxlength = 35

        dic(67).name = "Intermediary Bank Name and Address 4"
        dic(67).maxlength = 35

        dic(68).name = "Blank"

        dic(69).name = "Payment Reference"
        dic(69).maxlength = 35

        dic(70).name = "Other Payment Details"
        dic(70).maxlength = 35

        dic(71).name = "Beneficiary Email Address"
        dic(71).maxlength = 140
        dic(71).datatype = "Email"

        dic(72).name = "Beneficiary Residence Status"
        dic(72).maxlength = 12

        dic(73).name = "Blank"

        dic(74).name = "Blank"

        dic(75).name = "Blank"

        dic(76).name = "Blank"

        dic(77).name = "Blank"

        dic(78).name = "Blank"

        dic(79).name = "Blank"

        dic(80).name = "Blank"

        dic(81).name = "Blank"

        dic(82).name = "Blank"

        dic(83).name = "Bank Charges"
        dic(83).datatype = "Numeric"
        dic(83).maxlength = 1
        dic(83).required = True

        dic(84).name = "Charge Account"
        dic(84).maxlength = 10

        dic(85).name = "Blank"

        dic(86).name = "Blank"

        dic(87).name = "Blank"

        dic(88).name = "Blank"

        dic(89).name = "Blank"

        dic(90).name = "Blank"

        dic(91).name = "Blank"

        dic(92).name = "Blank"

        dic(93).name = "Blank"

        dic(94).name = "Blank"

        dic(95).name = "Blank"

        dic(96).name = "Blank"

        dic(97).name = "Blank"

        dic(98).name = "Blank"

        dic(99).name = "Blank"

        dic(100).name = "Purpose Code or Admin Code"
        dic(100).datatype = "Numeric"
        dic(100).maxlength = 5
        ' Purpose Code is required here.
        dic(100).required = True

        dic(101).name = "Supplementary Purpose Code"
        dic(101).datatype = "Numeric"
        dic(101).maxlength = 5

        dic(102).name = "Blank"

        dic(103).name = "Blank"

        dic(104).name = "Remittance/Debit"
        dic(104).datatype = "Numeric"
        dic(104).maxlength = 1
        dic(104).required = True
        ' Defaulting to 1 selects the remittance path in validate and makes ToCSV omit this column
        ' unless the value is changed.
        dic(104).value = "1"

        ' Every field still named Blank becomes systemauto, so the second loop in validate skips
        ' it.
        For i As Integer = 1 To maxfieldcount
            If dic(i).name = "Blank" Then
                dic(i).systemauto = True
            End If
        Next
    End Sub

End Class

''' <summary>
''' Six string fields, each starting as an empty string rather than Nothing.
''' </summary>
Public Class recordJDM
    Public bc As String = ""
    Public bn As String = ""
    Public amount As String = ""
    Public rrn As String = ""
    Public arn As String = ""
    Public rc As String = ""

End Class

''' <summary>
''' Ten string fields with no initialisers, so each is Nothing until assigned.
''' </summary>
Public Class recordPDM
    Public bn As String
    Public ba As String
    Public amount As String
    Public rbi As String
    Public pd As String
    Public rr As String
    Public nic As String
    Public oic As String
    Public brn As String
    Public pn As String
End Class
