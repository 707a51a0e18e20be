''' <summary>
''' Models one RENTAS payment row as 103 numbered fields held in dic, each an ObjMgebDataType
''' carrying a name, limits, flags and a value. init must run first: it creates entries 1 through
''' maxfieldcount, sets each field's metadata and marks every field named "Blank" as systemauto.
''' validate then trims and checks each non-systemauto field through that field's own validate. It
''' adds cross-field rules for branch, currency, amount, the bank pair, identity type, foreign
''' exchange and bank charges, sets iserror on failing fields and returns the joined messages. ToCSV
''' writes the values in key order as one quoted, comma-separated line.
''' </summary>
Public Class ObjMgebRentas
    Public dic As New Dictionary(Of Int16, ObjMgebDataType)
    Public line As Int32 = 0

    ''' <summary>
    ''' Must equal the number of entries init creates, because ToCSV and validate index dic from 1
    ''' to this value and a missing key would throw.
    ''' </summary>
    Public maxfieldcount As Integer = 103
    ''' <summary>
    ''' Fields 1 to 102 are each quoted, with inner double quotes doubled, and followed by a comma;
    ''' field 103 is quoted without the doubling and ends the line with CRLF. For example, a value
    ''' He said "hi" is written as "He said ""hi""",.
    ''' </summary>
    Function ToCSV() As String
        Dim str As String = ""
        For i As Integer = 1 To maxfieldcount - 1
            str += """" & dic(i).value.Replace("""", """""") & ""","
        Next
        str += """" & dic(maxfieldcount).value & """" & vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Returns the accumulated messages, each ending in CRLF; an empty result means no rule here
    ''' reported a problem. Failing fields also get iserror set, and this method never clears it.
    ''' </summary>
    Function validate() As String
        Dim str As String = ""

        For i As Integer = 1 To maxfieldcount
            ' Skipping systemauto fields leaves the Blank fields and the preset Payment Method
            ' untrimmed and unchecked.
            If dic(i).systemauto Then Continue For
            ' The trimmed value is stored back into the field, so both the later checks here and
            ' ToCSV see it.
            dic(i).value = dic(i).value.Trim
            Dim checkresult = dic(i).validate
            If checkresult.Length > 0 Then str += checkresult
        Next

        ' The branch must be exactly this literal after trimming, and any other value is reported
        ' even if the field's own check passed.
        If Not dic(1).value = "69001000" Then
            str += dic(1).name & " is invalid." & vbCrLf
            dic(1).iserror = True
        End If

        ' Containment test on a pipe-delimited list; the match is case-sensitive, so "myr" fails
        ' here.
        Dim ccyControlChar = "|MYR|"
        If Not ccyControlChar.Contains(dic(5).value) Then
            str += dic(5).name & " is invalid. Please enter in Capital Letter" & vbCrLf
            dic(5).iserror = True
        End If

        ' The amount must be numeric, at least 10000, and have a dot in the third-last position
        ' followed by two characters. For 10000.50 the dot is at index 5 of 8 characters and "50"
        ' goes to hasWildDigits_nodot, while 9999.99 fails the minimum.
        If Not String.IsNullOrEmpty(dic(6).value) Then
            ' A value of two characters or fewer cannot hold a dot and two decimals, so it fails
            ' at once.
            If dic(6).value.Count > 2 Then
                If Not IsNumeric(dic(6).value) Then
                    str += dic(6).name & " is invalid." & vbCrLf
                    dic(6).iserror = True
                ElseIf dic(6).value < 10000 Then
                    str += dic(6).name & " is invalid. Minimum amount is MYR10000.00" & vbCrLf
                    dic(6).iserror = True
                ElseIf dic(6).value.Substring(dic(6).value.Count - 3, 1) <> "." Then
                    str += dic(6).name & " is invalid." & vbCrLf
                    dic(6).iserror = True
                ElseIf hasWildDigits_nodot(dic(6).value.Substring(dic(6).value.Count - 2, 2)) Then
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

        ' The bank name in field 50 and the code in field 52 must match one entry of
        ' options_rentasb together: the key must equal field 52 and its value must equal field 50.
        ' If each field matches a different entry the pair is still reported, and both fields are
        ' flagged.
        Dim foundbank As Boolean = False
        For Each s In options_rentasb.Keys
            If options_rentasb(s) = dic(50).value And s = dic(52).value Then
                foundbank = True
            End If
        Next

        If Not foundbank Then
            str += dic(50).name & " AND " & dic(52).name & " are invalid." & vbCrLf
            dic(50).iserror = True
            dic(52).iserror = True
        End If

        Dim pICNew As String = "NEW IC"
        Dim pICOld As String = "OLD IC"
        Dim pICBiz As String = "Business Registration Number"
        Dim pICOthers As String = "Police ID/Army ID/Passport No"

        ' An empty identity type is allowed; otherwise it must equal one of the four labels
        ' exactly, including case and spacing.
        If Not dic(69).value = "" Then
            If Not dic(69).value = pICNew Then
                If Not dic(69).value = pICOld Then
                    If Not dic(69).value = pICBiz Then
                        If Not dic(69).value = pICOthers Then
                            str += dic(69).name & " is invalid. Please refer to our Beneficiary Identity Type Listing." & vbCrLf
                            dic(69).iserror = True
                        End If
                    End If
                End If
            End If
        End If


        ccyControlChar = "|0||1|"
        ' Foreign Exchange is optional; when given, it must appear in the 0/1 list.
        If (dic(13).value.Length > 0 And Not ccyControlChar.Contains(dic(13).value)) Then
            str += dic(13).name & " is invalid." & vbCrLf
            dic(13).iserror = True
        End If


        ' Bank Charges is checked against a list that holds only 2.
        ccyControlChar = "|2|"
        If Not ccyControlChar.Contains(dic(83).value) Then
            str += dic(83).name & " is invalid." & vbCrLf
            dic(83).iserror = True
        End If

        Return str
    End Function

    ''' <summary>
    ''' Must be called once before ToCSV or validate; a second call would throw from Dictionary.Add
    ''' on the existing keys.
    ''' </summary>
    Sub init()
        For i As Integer = 1 To maxfieldcount
            ' Keys run from 1 to maxfieldcount, matching the indexes every other method uses; the
            ' Integer loop variable is converted to the Int16 key.
            dic.Add(i, New ObjMgebDataType)
        Next
        dic(1).name = "Branch Code1"
        dic(1).datatype = "Numeric"
        dic(1).maxlength = 8
        dic(1).required = True

        dic(2).name = "Payment Method"
        dic(2).maxlength = 48
        dic(2).required = True
        ' Preset and marked systemauto, so validate never trims or checks it and ToCSV writes
        ' RENTAS unless the value is changed elsewhere.
        dic(2).systemauto = True
        dic(2).value = "RENTAS"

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

        dic(6).name = "Remittance Amount"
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
        dic(32).required = True

        dic(33).name = "Blank"

        dic(34).name = "Blank"

        dic(35).name = "Blank"

        dic(36).name = "Blank"

        dic(37).name = "Blank"

        dic(38).name = "Blank"

        dic(39).name = "Blank"

        dic(40).name = "Blank"

        dic(41).name = "Beneficiary Name"
        dic(41).maxlength = 64
        dic(41).required = True

        dic(42).name = "Beneficiary Address"
        dic(42).maxlength = 105
        dic(42).required = True

        dic(43).name = "Blank"

        dic(44).name = "Blank"

        dic(45).name = "Blank"

        dic(46).name = "Blank"

        dic(47).name = "Blank"

        dic(48).name = "Blank"

        dic(49).name = "Blank"

        dic(50).name = "Beneficiary Bank Name & Address 1 (BIC Description)"
        dic(50).required = True
        dic(50).maxlength = 35
        dic(50).datatype = "BeneName"

        dic(51).name = "Blank"

        dic(52).name = "Beneficiary Bank Name & Address 3 (SWIFT / BIC Code)"
        dic(52).required = True
        dic(52).maxlength = 8

        dic(53).name = "Blank"

        dic(54).name = "Blank"

        dic(55).name = "Blank"

        dic(56).name = "Blank"

        dic(57).name = "Blank"

        dic(58).name = "Blank"

        dic(59).name = "Blank"

        dic(60).name = "Blank"

        dic(61).name = "Blank"

        dic(62).name = "Blank"

        dic(63).name = "Blank"

        dic(64).name = "Blank"

        dic(65).name = "Blank"

        dic(66).name = "Blank"

        dic(67).name = "Blank"

        dic(68).name = "Blank"

        dic(69).name = "Beneficiary Identity Type"
        dic(69).maxlength = 35
        dic(69).datatype = "BeneIdType"

        dic(70).name = "Beneficiary Identity Number"
        dic(70).maxlength = 20

        dic(71).name = "Payment Reference (RENTAS)"
        dic(71).maxlength = 30
        dic(71).required = True

        dic(72).name = "Other Payment Details"
        dic(72).maxlength = 30

        dic(73).name = "Beneficiary Email Address"
        dic(73).maxlength = 140
        dic(73).datatype = "Email"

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

        dic(101).name = "Supplementary Purpose Code"
        dic(101).datatype = "Numeric"
        dic(101).maxlength = 5

        dic(102).name = "Blank"

        dic(103).name = "Blank"

        ' Every field still named Blank becomes systemauto here, so validate skips it; turning a
        ' slot into a real field means renaming it above rather than changing this loop.
        For i As Integer = 1 To maxfieldcount
            If dic(i).name = "Blank" Then
                dic(i).systemauto = True
            End If
        Next
    End Sub

End Class
