''' <summary>
''' Describes one field of a record and checks its value against its rules. validate trims value in
''' place, then applies length and required checks followed by one datatype-specific test, appending
''' a line to the returned message for each failure and setting iserror. Because iserror is only
''' ever set to True here, a True left from an earlier call stays True.
''' </summary>
Public Class ObjMgebDataType
    Public name As String 'label
    Public datatype As String = "Alphanumeric"  'Alphanumeric, Numeric, Decimal, Date, Email, BeneIdType, BeneName
    Public maxlength As Short = 0  'maxlength
    Public fixedlength As Short = 0  'fixedlength
    Public required As Boolean = False  'mandatory
    Public value As String = ""
    Public systemauto As Boolean = False
    Public screencolumn As Integer = 0
    Public iserror As Boolean = False
    Function validate() As String
        ' Trimming writes back to value, so later reads see the trimmed text.
        value = value.Trim()
        ' A maxlength of 0 turns off every check, including required.
        If maxlength = 0 Then
            Return ""
        End If
        Dim errmsg As String = ""
        ' An empty required value produces both "is mandatory" and, below, "is invalid".
        If required And String.IsNullOrEmpty(value) Then
            errmsg = errmsg + name + " is mandatory." + vbCrLf
            iserror = True
        End If
        If value.Length > maxlength Then
            errmsg = errmsg + name + " must not exceed " & maxlength & " characters." + vbCrLf
            iserror = True
        End If
        ' fixedlength 0 means no exact length is enforced.
        If value.Length <> fixedlength And fixedlength > 0 Then
            errmsg = errmsg + name + " must be " & fixedlength & " characters." + vbCrLf
            iserror = True
        End If
        If value.Length = 0 And required Then
            errmsg = errmsg + name + " is invalid." + vbCrLf
            iserror = True
        End If
        If datatype = "Alphanumeric" And Not String.IsNullOrEmpty(value) Then
            If hasWildCharacters_mgeb(value) Then
                errmsg = errmsg + name + " has special characters." + vbCrLf
                iserror = True
            End If
        ElseIf datatype = "Numeric" And Not String.IsNullOrEmpty(value) Then
            If hasWildDigits(value) Then
                errmsg = errmsg + name + " is not numeric." + vbCrLf
                iserror = True
            End If
        ElseIf datatype = "Email" And Not String.IsNullOrEmpty(value) Then
            If hasWildEmails_mgeb(value) Then
                errmsg = errmsg + name + " is invalid." + vbCrLf
                iserror = True
            ElseIf hasWildAlphaNumeric_mgeb(value.Substring(value.Length - 1, 1)) Then
                errmsg = errmsg + name + " is invalid." + vbCrLf
                iserror = True
            End If
        ElseIf datatype = "Date" And Not String.IsNullOrEmpty(value) Then
            Try
                ' Characters 0-1 are taken as day, 2-3 as month and 4-7 as year, then reassembled
                ' as year-month-day for IsDate. A value shorter than 8 characters makes Substring
                ' throw, which the Catch reports as not a date.
                Dim d As String = value.Substring(4, 4) & "-" & value.Substring(2, 2) & "-" & value.Substring(0, 2)
                If hasWildDigits_nodot(value) Then
                    errmsg = errmsg + name + " is not date DDMMYYYY." + vbCrLf
                    iserror = True
                ElseIf Not IsDate(d) Then
                    errmsg = errmsg + name + " is not date DDMMYYYY." + vbCrLf
                    iserror = True
                End If
            Catch ex As Exception
                errmsg = errmsg + name + " is not date DDMMYYYY." + vbCrLf
                iserror = True
            End Try

        ElseIf datatype = "BeneIdType" And Not String.IsNullOrEmpty(value) Then
            If hasWildBeneIdentityType_mgeb(value) Then
                errmsg = errmsg + name + " is invalid." + vbCrLf
                iserror = True
            End If
        ElseIf datatype = "BeneName" And Not String.IsNullOrEmpty(value) Then
            If bankname_mgeb(value) Then
                errmsg = errmsg + name + " is invalid." + vbCrLf
                iserror = True
            End If
        End If
        Return errmsg

    End Function
End Class
