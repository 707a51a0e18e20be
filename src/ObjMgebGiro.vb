''' <summary>
''' Describes one GIRO payment line as 103 numbered fields, each an ObjMgebDataType held in dic
''' under keys 1 to 103. init must run first: it creates every field, sets its name and limits,
''' fixes the Payment Method to GIRO, and marks each field named "Blank" as automatic. validate
''' trims the values and gathers each field's own messages, then applies cross-field rules for
''' branch, currency, amount, beneficiary bank and identity type, setting iserror on fields that
''' fail. ToCSV then writes all 103 values as one quoted, comma-separated line ending in CRLF.
''' </summary>
Public Class ObjMgebGiro
    ''' <summary>
    ''' Filled only by init; until then every dic.Item lookup in validate or ToCSV finds no key and
    ''' throws.
    ''' </summary>
    Public dic As New Dictionary(Of Short, ObjMgebDataType)
    Public line As Integer = 0
    ''' <summary>
    ''' Bounds the loops in init, validate and ToCSV, so it has to match the highest key that init
    ''' creates.
    ''' </summary>
    Public maxfieldcount As Integer = 103

    Public Function ToCSV() As String

        Dim result As String = ""

        'GEBT GIRO 103
        For fieldcount = 1 To maxfieldcount - 1
            ' Embedded quotes are doubled before quoting, so a value He said "hi" is written as
            ' "He said ""hi""", followed by a comma.
            result = result & """" & dic.Item(fieldcount).value.Replace("""", """""") & ""","
        Next
        ' The last field ends the record with CRLF instead of a comma, so the line holds exactly
        ' 103 quoted values.
        result = result & """" & dic.Item(maxfieldcount).value & """" & vbCrLf

        Return result

    End Function

    ''' <summary>
    ''' Returns every error message joined into one string, which is empty only when no check added
    ''' text; it also changes field values through trimming and sets iserror flags.
    ''' </summary>
    Public Function validate() As String

        Dim result As String = ""

        For fieldcount = 1 To maxfieldcount
            ' Trimming happens before the automatic-field skip, so the automatic fields are
            ' trimmed as well, and all later checks compare trimmed values.
            dic.Item(fieldcount).value = dic.Item(fieldcount).value.Trim
            If dic.Item(fieldcount).systemauto = True Then Continue For

            ' Each field checks itself against the name, datatype, maxlength, required and
            ' fixedlength settings made in init.
            Dim substr As String = dic.Item(fieldcount).validate

            If substr.Length > 0 Then result = result + substr
        Next

        'validate branch
        If Not dic.Item(1).value = "69001000" Then
            ' Field 1 must equal this literal exactly after trimming; any other branch code,
            ' including an empty one, is reported.
            result &= dic.Item(1).name & " is invalid." & vbCrLf
            dic.Item(1).iserror = True
        End If

        'validate currency
        Dim invalidchar As String = "|MYR|"
        ' Only MYR is accepted, and the comparison is case-sensitive, so "myr" is reported with a
        ' hint to use capital letters.
        If Not invalidchar.Contains(dic.Item(5).value) Then
            result &= dic.Item(5).name & " is invalid. Please enter in Capital Letter" & vbCrLf
            dic.Item(5).iserror = True
        End If

        'validate amount
        If Not String.IsNullOrEmpty(dic.Item(6).value) Then
            ' The amount needs at least three characters, the last two must pass
            ' hasWildDigits_nodot, and the third from the end must be a dot; "125" is always
            ' reported, because it fails on one of the first two tests.
            If dic.Item(6).value.Length > 2 Then
                If hasWildDigits_nodot(dic.Item(6).value.Substring(dic.Item(6).value.Length - 2, 2)) Then
                    result &= dic.Item(6).name & " is invalid." & vbCrLf
                    dic.Item(6).iserror = True
                ElseIf Not dic.Item(6).value.Substring(dic.Item(6).value.Length - 3, 1) = "." Then
                    result &= dic.Item(6).name & " is invalid." & vbCrLf
                    dic.Item(6).iserror = True
                Else
                    ' The last test needs the whole value to be numeric and at most 1000000, so
                    ' "1000000.00" passes while "1000000.01" is reported.
                    If Not IsNumeric(dic.Item(6).value) OrElse CDbl(dic.Item(6).value) > 1000000 Then 'maximum value at the moment
                        result &= dic.Item(6).name & " is invalid." & vbCrLf
                        dic.Item(6).iserror = True
                    End If
                End If
            Else
                ' Values of one or two characters cannot hold a dot and two decimals, so they are
                ' reported at once.
                result &= dic.Item(6).name & " is invalid." & vbCrLf
                dic.Item(6).iserror = True
            End If
        Else
            ' An empty amount gets its own message here, in addition to anything the field's own
            ' validate returned.
            result &= dic.Item(6).name & " is invalid." & vbCrLf
            dic.Item(6).iserror = True
        End If

        'validate beneficiary bank
        Dim flag As Boolean = False
        ' Every entry in options_girob is scanned without stopping early; the pair is accepted
        ' only if a single entry matches field 50 as its participating bank and field 52 as its
        ' BIC code.
        For Each item In options_girob.Keys
            If options_girob(item).participating_bank = dic.Item(50).value And options_girob(item).bic_code1 = dic.Item(52).value Then
                flag = True
            End If
        Next

        ' When no entry matches, both fields are flagged, because either one of them may be the
        ' wrong half of the pair.
        If Not flag Then
            result &= dic.Item(50).name & " AND " & dic.Item(52).name & " are invalid." & vbCrLf
            dic.Item(50).iserror = True
            dic.Item(52).iserror = True
        End If

        ' These four labels are the only accepted values for the identity type, compared exactly
        ' and case-sensitively.
        Dim newic As String = "NEW IC"
        Dim oldic As String = "OLD IC"
        Dim brn As String = "Business Registration Number"
        Dim passport As String = "Police ID/Army ID/Passport No"

        ' The identity type is optional, so an empty value skips the check and any non-empty value
        ' must match one of the four labels.
        If Not dic.Item(69).value = "" Then

            If Not dic.Item(69).value = newic Then
                If Not dic.Item(69).value = oldic Then
                    If Not dic.Item(69).value = brn Then
                        If Not dic.Item(69).value = passport Then
                            result &= dic.Item(69).name & " is invalid. Please refer to our Beneficiary Identity Type Listing." & vbCrLf
                            dic.Item(69).iserror = True
                        End If
                    End If
                End If
            End If

        End If

        ' Cross-field messages come after the per-field messages, in the order the checks are
        ' written.
        Return result
    End Function

    ''' <summary>
    ''' Must be called exactly once per instance, before validate or ToCSV; a second call would try
    ''' to add keys that already exist in dic.
    ''' </summary>
    Sub init()
        'init data type

        'add datas
        For counter = 1 To maxfieldcount
            ' Creates all 103 fields first, so the settings below can index any key directly.
            dic.Add(counter, New ObjMgebDataType())
        Next

        'set required fields
        'Enter Branch Code Message (1.Maybank)
        dic.Item(1).name = "Branch Code"
        dic.Item(1).datatype = "Numeric"
        dic.Item(1).maxlength = 8
        dic.Item(1).required = True

        dic.Item(2).name = "Payment Method"
        dic.Item(2).maxlength = 48
        dic.Item(2).required = True
        ' Payment Method is automatic, so validate never checks it, and it keeps the fixed value
        ' GIRO in every exported line.
        dic.Item(2).systemauto = True
        dic.Item(2).value = "GIRO"

        dic.Item(3).name = "Template Name"
        dic.Item(3).maxlength = 48

        dic.Item(4).name = "Debit Account No"
        dic.Item(4).datatype = "Numeric"
        dic.Item(4).maxlength = 10
        dic.Item(4).required = True

        dic.Item(5).name = "Remittance Currency"
        dic.Item(5).maxlength = 3
        ' Currency has both a maximum and a fixed length of 3, and validate then also limits it to
        ' MYR.
        dic.Item(5).fixedlength = 3
        dic.Item(5).required = True

        dic.Item(6).name = "Remittance Amount"
        dic.Item(6).datatype = "Numeric"
        dic.Item(6).maxlength = 15
        dic.Item(6).required = True

        dic.Item(7).name = "Value Date"
        dic.Item(7).datatype = "Date"
        dic.Item(7).maxlength = 8
        dic.Item(7).required = True

        dic.Item(8).name = "Blank"
        dic.Item(9).name = "Blank"
        dic.Item(10).name = "Blank"

        dic.Item(11).name = "Blank"
        dic.Item(12).name = "Blank"
        dic.Item(13).name = "Blank"
        dic.Item(14).name = "Blank"
        dic.Item(15).name = "Blank"

        dic.Item(16).name = "Blank"
        dic.Item(17).name = "Blank"
        dic.Item(18).name = "Blank"
        dic.Item(19).name = "Blank"
        dic.Item(20).name = "Blank"

        dic.Item(21).name = "Blank"
        dic.Item(22).name = "Blank"
        dic.Item(23).name = "Blank"
        dic.Item(24).name = "Blank"
        dic.Item(25).name = "Blank"

        dic.Item(26).name = "Blank"
        dic.Item(27).name = "Blank"
        dic.Item(28).name = "Blank"
        dic.Item(29).name = "Blank"
        dic.Item(30).name = "Blank"

        dic.Item(31).name = "Blank"
        dic.Item(32).name = "Beneficiary Account No"
        dic.Item(32).maxlength = 17
        dic.Item(32).required = True


        dic.Item(33).name = "Blank"
        dic.Item(34).name = "Blank"
        dic.Item(35).name = "Beneficiary Name & Address"
        dic.Item(35).maxlength = 16
        dic.Item(35).required = True


        dic.Item(36).name = "Blank"
        dic.Item(37).name = "Blank"
        dic.Item(38).name = "Blank"
        dic.Item(39).name = "Blank"
        dic.Item(40).name = "Blank"

        dic.Item(41).name = "Blank"
        dic.Item(42).name = "Blank"
        dic.Item(43).name = "Blank"
        dic.Item(44).name = "Blank"
        dic.Item(45).name = "Blank"

        dic.Item(46).name = "Blank"
        dic.Item(47).name = "Blank"
        dic.Item(48).name = "Blank"
        dic.Item(49).name = "Blank"

        dic.Item(50).name = "Beneficiary Bank 1 (Participating Bank)"
        dic.Item(50).maxlength = 105
        dic.Item(50).required = True
        dic.Item(50).datatype = "BeneName"

        dic.Item(51).name = "Blank"

        dic.Item(52).name = "Beneficiary Bank 3 (BIC Code)"
        dic.Item(52).maxlength = 8
        dic.Item(52).required = True


        dic.Item(53).name = "Blank"
        dic.Item(54).name = "Blank"
        dic.Item(55).name = "Blank"
        dic.Item(56).name = "Blank"
        dic.Item(57).name = "Blank"

        dic.Item(58).name = "Blank"
        dic.Item(59).name = "Blank"
        dic.Item(60).name = "Blank"
        dic.Item(61).name = "Blank"
        dic.Item(62).name = "Blank"

        dic.Item(63).name = "Blank"
        dic.Item(64).name = "Blank"
        dic.Item(65).name = "Blank"
        dic.Item(66).name = "Blank"
        dic.Item(67).name = "Blank"

        dic.Item(68).name = "Blank"

        dic.Item(69).name = "Beneficiary Identity Type"
        dic.Item(69).maxlength = 35
        dic.Item(69).datatype = "BeneIdType"


        dic.Item(70).name = "Beneficiary Identity Number"
        dic.Item(70).maxlength = 20

        dic.Item(71).name = "Recipient Reference (GIRO)"
        dic.Item(71).maxlength = 20
        dic.Item(71).required = True


        dic.Item(72).name = "Other Payment Details (GIRO)"
        dic.Item(72).maxlength = 20
        dic.Item(72).required = True


        dic.Item(73).name = "Beneficiary Email Address"
        dic.Item(73).maxlength = 140
        dic.Item(73).datatype = "Email"

        dic.Item(74).name = "Blank"
        dic.Item(75).name = "Blank"
        dic.Item(76).name = "Blank"
        dic.Item(77).name = "Blank"
        dic.Item(78).name = "Blank"

        dic.Item(79).name = "Blank"
        dic.Item(80).name = "Blank"
        dic.Item(81).name = "Blank"
        dic.Item(82).name = "Blank"
        dic.Item(83).name = "Blank"

        dic.Item(84).name = "Blank"
        dic.Item(85).name = "Blank"
        dic.Item(86).name = "Blank"
        dic.Item(87).name = "Blank"
        dic.Item(88).name = "Blank"

        dic.Item(89).name = "Blank"
        dic.Item(90).name = "Blank"
        dic.Item(91).name = "Blank"
        dic.Item(92).name = "Blank"
        dic.Item(93).name = "Blank"

        dic.Item(94).name = "Blank"
        dic.Item(95).name = "Blank"
        dic.Item(96).name = "Blank"
        dic.Item(97).name = "Blank"
        dic.Item(98).name = "Blank"

        dic.Item(99).name = "Blank"

        dic.Item(100).name = "Purpose Code or Admin Code"
        dic.Item(100).datatype = "Numeric"
        dic.Item(100).maxlength = 5

        dic.Item(101).name = "Supplementary Purpose Code"
        dic.Item(101).datatype = "Numeric"
        dic.Item(101).maxlength = 5

        dic.Item(102).name = "Blank"
        dic.Item(103).name = "Blank"

        'set systemauto
        'mark system automatic fields
        For fieldcount = 1 To maxfieldcount
            ' This runs after every name is set, so each field left as "Blank" becomes automatic
            ' and is skipped by validate, while ToCSV still writes its value.
            If dic.Item(fieldcount).name = "Blank" Then dic.Item(fieldcount).systemauto = True
        Next

    End Sub

End Class
