''' <summary>
''' Models one in-house payment line as 104 numbered fields, each an ObjMgebDataType stored in dic
''' under keys 1 to 104. init must run before anything else: it builds the fields, names them, sets
''' their limits, marks the "Blank" ones as automatic and defaults field 104 to "1". validate
''' derives the Payment Method in field 2 from field 104, checks every non-automatic field, then
''' applies cross-field rules for branch, currency, amount, foreign exchange flag and field 104.
''' ToCSV writes the values as one quoted CSV line, leaving out field 104 when it is "1", so
''' validate should run before export.
''' </summary>
Public Class ObjMgebInHouse
    ''' <summary>
    ''' Empty until init runs, so every dic.Item lookup in the other methods depends on init having
    ''' been called first.
    ''' </summary>
    Public dic As New Dictionary(Of Short, ObjMgebDataType)
    Public line As Integer = 0
    ''' <summary>
    ''' One more field than the GIRO layout; field 104 decides both the Payment Method text and how
    ''' the exported line ends.
    ''' </summary>
    Public maxfieldcount As Integer = 104

    Public Function ToCSV() As String

        Dim result As String = ""

        'GEBT INHOUSE 104
        For fieldcount = 1 To maxfieldcount - 1
            ' Fields 1 to 103 are always written, each quoted, with embedded quotes doubled and a
            ' comma after it.
            result = result & """" & dic.Item(fieldcount).value.Replace("""", """""") & ""","
        Next

        'validation for 104 at the end
        If dic.Item(maxfieldcount).value = "1" Then
            ' Remove cuts from the last comma to the end of the string, which drops the comma
            ' after field 103, so the line ends with 103 values and field 104 is left out.
            result = result.Remove(result.LastIndexOf(",")) & vbCrLf
        Else
            ' For any other value of field 104, it is written as a 104th quoted value. This
            ' comparison does not trim, so only validate, which trims field 104, makes a value
            ' like " 1" count as "1".
            result = result & """" & dic.Item(maxfieldcount).value & """" & vbCrLf
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns the joined error messages and changes state along the way: it sets field 2, trims
    ''' non-automatic fields and sets iserror flags, so it must run before ToCSV.
    ''' </summary>
    Function validate() As String

        Dim result As String = ""

        'validation 1
        If dic.Item(104).value.Trim = "1" Then
            ' Payment Method is derived from field 104 before the loop. Field 2 is automatic, so
            ' the loop leaves this value as set. Field 104 is compared here in its trimmed form.
            dic.Item(2).value = "INHOUSE"
        Else
            ' Any field 104 value other than "1", including an invalid one, gives the debit
            ' wording; the invalid value is reported further down.
            dic.Item(2).value = "INHOUSE with Debit"
        End If

        For fieldcount = 1 To maxfieldcount

            ' The skip comes before trimming, so automatic fields, including field 2, keep their
            ' values exactly as they are.
            If dic.Item(fieldcount).systemauto = True Then Continue For
            dic.Item(fieldcount).value = dic.Item(fieldcount).value.Trim

            Dim substr As String = ""

            ' Each field checks itself against the limits set in init, such as required, maxlength
            ' and Numeric datatype.
            substr = dic.Item(fieldcount).validate

            If substr.Length > 0 Then
                result = result + substr
            End If
        Next

        'validate branch
        If Not dic.Item(1).value = "69001000" Then
            ' Field 1 must exactly equal this literal; because of the loop above it is compared
            ' after trimming.
            result &= dic.Item(1).name & " is invalid." & vbCrLf
            dic.Item(1).iserror = True
        End If


        'validate currency
        Dim invalidchar As String = "|USD||EUR||GBP||JPY||HKD||SGD||THB||AUD||MYR|"
        ' Nine codes are accepted, each wrapped in bars, and the match is case-sensitive, so
        ' lowercase codes are reported.
        If Not invalidchar.Contains(dic.Item(5).value) Then
            result &= dic.Item(5).name & " is invalid. Please enter in Capital Letter" & vbCrLf
            dic.Item(5).iserror = True
        End If

        'validate amount
        'validate amount
        If hasWildDigits_nodot(dic.Item(6).value) And dic.Item(5).value = "JPY" Then
            ' For JPY, the whole amount goes through hasWildDigits_nodot. Because And does not
            ' short-circuit, that function runs for every currency, but only JPY can be reported
            ' on this branch.
            result &= dic.Item(6).name & " is invalid." & vbCrLf
            dic.Item(6).iserror = True
        Else
            ' A JPY amount that passes the first test gets no further checks; every other currency
            ' goes through the decimal-format rules below.
            If Not dic.Item(5).value = "JPY" Then
                If Not String.IsNullOrEmpty(dic.Item(6).value) Then
                    If dic.Item(6).value.Length > 2 Then
                        ' For non-JPY amounts, the last two characters must pass
                        ' hasWildDigits_nodot and the third from the end must be a dot. For
                        ' example, USD "250.00" passes both tests, then the numeric test, because
                        ' 250 is at most 1000000.
                        If hasWildDigits_nodot(dic.Item(6).value.Substring(dic.Item(6).value.Length - 2, 2)) Then
                            result &= dic.Item(6).name & " is invalid." & vbCrLf
                            dic.Item(6).iserror = True
                        ElseIf Not dic.Item(6).value.Substring(dic.Item(6).value.Length - 3, 1) = "." Then
                            result &= dic.Item(6).name & " is invalid." & vbCrLf
                            dic.Item(6).iserror = True
                        Else
                            ' The value must also be numeric overall and no more than 1000000, so
                            ' "1000000.01" is reported even though it has the right format.
                            If Not IsNumeric(dic.Item(6).value) OrElse CDbl(dic.Item(6).value) > 1000000 Then 'maximum value at the moment
                                result &= dic.Item(6).name & " is invalid." & vbCrLf
                                dic.Item(6).iserror = True
                            End If
                        End If
                    Else
                        ' Non-JPY amounts shorter than three characters cannot carry ".NN", so
                        ' they are reported here.
                        result &= dic.Item(6).name & " is invalid." & vbCrLf
                        dic.Item(6).iserror = True
                    End If
                Else
                    ' An empty non-JPY amount is reported here; an empty JPY amount is left to the
                    ' JPY test and the field's own checks.
                    result &= dic.Item(6).name & " is invalid." & vbCrLf
                    dic.Item(6).iserror = True
                End If
            End If
        End If


        'validate contract
        Dim invalidbool As String = "|0||1|"
        ' The foreign exchange flag is optional: an empty value passes, and a non-empty value must
        ' be 0 or 1. And evaluates both sides every time.
        If dic.Item(13).value.Length > 0 And Not invalidbool.Contains(dic.Item(13).value) Then
            result &= dic.Item(13).name & " is invalid." & vbCrLf
            dic.Item(13).iserror = True
        End If


        'validate debit
        Dim remitdebit As String = "|1||2|"
        ' Field 104 is checked last and must be 1 or 2; by now field 2 already holds a Payment
        ' Method derived from this value, even if it is invalid.
        If Not remitdebit.Contains(dic.Item(104).value) Then
            result &= dic.Item(104).name & " is invalid. Enter value either 1: Remittance or 2: Debit." & vbCrLf
            dic.Item(104).iserror = True
        End If

        Return result

    End Function

    ''' <summary>
    ''' Call exactly once per instance; running it again would add keys that already exist in dic.
    ''' </summary>
    Sub init()
        'add datas
        For counter = 1 To maxfieldcount
            ' All 104 fields are created before any of them is configured, so the settings below
            ' can index any key.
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
        ' Marked automatic but given no value here; validate fills it from field 104 each time it
        ' runs.
        dic.Item(2).systemauto = True

        dic.Item(3).name = "Template Name"
        dic.Item(3).maxlength = 48

        dic.Item(4).name = "Debit Account No"
        dic.Item(4).datatype = "Numeric"
        dic.Item(4).maxlength = 10
        dic.Item(4).required = True

        dic.Item(5).name = "Remittance Currency"
        dic.Item(5).maxlength = 3
        ' The currency must be exactly three characters, and validate later limits it to the nine
        ' listed codes.
        dic.Item(5).fixedlength = 3
        dic.Item(5).required = True

        dic.Item(6).name = "Amount"
        dic.Item(6).datatype = "Numeric"
        dic.Item(6).maxlength = 15
        dic.Item(6).required = True

        dic.Item(7).name = "Value Date"
        dic.Item(7).datatype = "Date"
        dic.Item(7).maxlength = 8
        dic.Item(7).required = True

        dic.Item(8).name = "Blank"
        dic.Item(9).name = "Blank"

        dic.Item(10).name = "Today or Spot Contract Number"
        dic.Item(10).maxlength = 12

        dic.Item(11).name = "Blank"
        dic.Item(12).name = "Blank"

        dic.Item(13).name = "Foreign Exchange"
        dic.Item(13).datatype = "Numeric"
        ' A one-digit numeric flag, which validate further limits to 0 or 1 when it is present.
        dic.Item(13).maxlength = 1

        dic.Item(14).name = "Blank"
        dic.Item(15).name = "Blank"

        dic.Item(16).name = "Contract Number 1"
        dic.Item(16).maxlength = 12

        dic.Item(17).name = "Contract Number 2"
        dic.Item(17).maxlength = 12

        dic.Item(18).name = "Contract Number 3"
        dic.Item(18).maxlength = 12

        dic.Item(19).name = "Contract Number 4"
        dic.Item(19).maxlength = 12

        dic.Item(20).name = "Contract Number 5"
        dic.Item(20).maxlength = 12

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
        dic.Item(32).maxlength = 10
        dic.Item(32).required = True

        dic.Item(33).name = "Blank"
        dic.Item(34).name = "Beneficiary Name"
        dic.Item(34).maxlength = 64
        dic.Item(34).required = True

        dic.Item(35).name = "Blank"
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

        dic.Item(50).name = "Blank"
        dic.Item(51).name = "Blank"
        dic.Item(52).name = "Blank"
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

        dic.Item(69).name = "Payment Reference"
        dic.Item(69).maxlength = 35
        dic.Item(69).required = True

        dic.Item(70).name = "Other Payment Details"
        dic.Item(70).maxlength = 35

        dic.Item(71).name = "Beneficiary Email Address"
        dic.Item(71).maxlength = 140
        dic.Item(71).datatype = "Email"

        dic.Item(72).name = "Blank"
        dic.Item(73).name = "Blank"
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


        dic.Item(104).name = "Remittance/Debit"
        dic.Item(104).datatype = "Numeric"
        dic.Item(104).maxlength = 1
        dic.Item(104).required = True
        ' Defaults to "1", so a line whose field 104 is never set is treated as a remittance:
        ' field 2 becomes "INHOUSE" and ToCSV leaves this field out.
        dic.Item(104).value = "1"

        'set systemauto
        'mark system automatic fields
        For fieldcount = 1 To maxfieldcount
            ' This must run after all names are assigned; every field still named "Blank" becomes
            ' automatic, so validate skips it, but ToCSV still writes its value.
            If dic.Item(fieldcount).name = "Blank" Then dic.Item(fieldcount).systemauto = True
        Next

    End Sub
End Class
