' Holds the shared session state and helper routines used across the program: the logged-in user's
' details, option dictionaries, the install folder in root, and the fw and fr record-file helpers.
' Each log routine builds a dictionary of fields from the shared log, logstatus and
' current_username values and passes it to fw.InsertRecord under a folder of root\log\. Callers
' must therefore set log, and logstatus where it is used, before calling a log routine. The pid
' routines keep one timestamp file per user in root\system\ and purge stale ones. The validation
' functions test strings against allowed-character regex classes and return True when they find a
' character outside the class.
Imports System.Runtime.InteropServices
Imports System.Text


Module Module1


    Public directreturn As Boolean = False
    ''' <summary>
    ''' logEPF, logEJF and logUAL reset this to an empty string before writing; logSEL and the
    ''' others leave it unchanged.
    ''' </summary>
    Public enc_special As String = ""
    Public fr As New EncDecFileReader
    Public fw As New EncDecFileWriter
    ''' <summary>
    ''' The path is lowercased and the executable's file name is removed, leaving the folder with
    ''' its trailing backslash. Later concatenations such as root &amp; "log\md\" rely on that
    ''' trailing backslash. The vshost name is not a substring of the plain name, so each Replace
    ''' handles only its own case.
    ''' </summary>
    Public root As String = Application.ExecutablePath.ToLower.Replace("ralmelix.exe", "").Replace("ralmelix.vshost.exe", "")
    Public current_username As String
    Public current_permission As String
    Public current_role As String
    Public current_special As String
    Public current_password As String
    Public current_giroterms As Boolean = False
    Public current_jompayterms As Boolean = False
    Public current_mgebterms As Boolean = False
    Public current_cp As Boolean = False
    Public folderoption_1 As String = "1"
    Public folderoption_1_path As String
    Public folderoptionjompay_1 As String = "1"
    Public folderoptionjompay_1_path As String
    Public folderoptionmgeb_1 As String = "1"
    Public folderoptionmgeb_1_path As String
    Public current_debitaccount As String
    Public current_clientid As String
    Public current_accountname As String
    Public current_logintime As Date
    ''' <summary>
    ''' Walks the keys in enumeration order and returns the key at that zero-based position. A
    ''' negative index, or one past the end, falls through to Nothing. Each call costs up to one
    ''' full pass over the keys.
    ''' </summary>
    Function IndexDic(ByVal keys As Dictionary(Of String, String).KeyCollection, ByVal index As Integer) As String
        Dim i As Int32
        For Each key As String In keys
            If i = index Then
                Return key
            End If
            i = i + 1
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Linear scan using VB string equality. An empty collection returns False.
    ''' </summary>
    Function ContainsDic(ByVal keys As Dictionary(Of String, String).KeyCollection, ByVal key As String) As Boolean

        For Each var In keys
            If var = key Then
                Return True
            End If
        Next

        Return False


    End Function
    ''' <summary>
    ''' These four start as Nothing and must be assigned elsewhere before use. The favourite
    ''' dictionaries below are created along with the module.
    ''' </summary>
    Public options_rbi As Dictionary(Of String, String)
    Public options_girob As Dictionary(Of String, ClassGiroBank)
    Public options_rentasb As Dictionary(Of String, String)
    Public options_ttb As Dictionary(Of String, String)

    Public options_favourite As New Dictionary(Of String, String)
    Public options_jfavourite As New Dictionary(Of String, String)
    Public options_mgebfavourite As New Dictionary(Of String, String)
    ''' <summary>
    ''' Shared input for the log and remove routines: they read log rather than taking a parameter,
    ''' so it must hold the text before they are called.
    ''' </summary>
    Public log As String
    Public logstatus As String
    Public lastmakeusername As String
    Public lastmakedate As String
    Public lastamendusername As String
    Public lastamenddate As String

    Public paymentmethod As String = ""
#Region "Log"
    ''' <summary>
    ''' Targets only today's file, so it can remove an entry only on the calendar day it was
    ''' written. The record is located by matching the "Log Description" field against the current
    ''' log text, and the key fw.SeekRecord returns is passed straight to DeleteRecord.
    ''' </summary>
    Sub removeMD()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim filedest As String = root & "log\md\" & filename
        Dim keyname As String


        keyname = fw.SeekRecord(filedest, "Log Description", log)


        fw.DeleteRecord(filedest, keyname)


    End Sub
    ''' <summary>
    ''' Same lookup and delete as removeMD, against the log\mdjom\ folder.
    ''' </summary>
    Sub removeMDJOM()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim filedest As String = root & "log\mdjom\" & filename
        Dim keyname As String


        keyname = fw.SeekRecord(filedest, "Log Description", log)


        fw.DeleteRecord(filedest, keyname)


    End Sub
    ''' <summary>
    ''' Same lookup and delete as removeMD, against the log\mdmgeb\ folder.
    ''' </summary>
    Sub removeMDMGEB()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim filedest As String = root & "log\mdmgeb\" & filename
        Dim keyname As String


        keyname = fw.SeekRecord(filedest, "Log Description", log)


        fw.DeleteRecord(filedest, keyname)


    End Sub
    ''' <summary>
    ''' Writes to a daily file named with six yyMMdd digits directly under log\md\. This routine
    ''' does not create the folder, unlike the monthly-subfolder routines below. The time is written
    ''' in 24-hour dd/MM/yyyy HH:mm:ss form.
    ''' </summary>
    Sub logMD()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        logdic.Add("Filename", filename)
        logdic.Add("Type", "MD")
        logdic.Add("Log Description", log)
        logdic.Add("Status", logstatus)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\md\" & filename, logdic)


    End Sub
    ''' <summary>
    ''' Records Type "MD" just like logMD; only the target folder, log\mdjom\, differs.
    ''' </summary>
    Sub logMDJOM()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        logdic.Add("Filename", filename)
        logdic.Add("Type", "MD")
        logdic.Add("Log Description", log)
        logdic.Add("Status", logstatus)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\mdjom\" & filename, logdic)


    End Sub
    ''' <summary>
    ''' Also records Type "MD"; only the target folder, log\mdmgeb\, differs.
    ''' </summary>
    Sub logMDMGEB()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        logdic.Add("Filename", filename)
        logdic.Add("Type", "MD")
        logdic.Add("Log Description", log)
        logdic.Add("Status", logstatus)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\mdmgeb\" & filename, logdic)


    End Sub
    ''' <summary>
    ''' The file is named from fdt and payment joined by an underscore and sits in a yyMM month
    ''' subfolder, which is created if absent. The "Filename" field stores the caller's f, not the
    ''' computed file name. A second call with the same fdt and payment in the same month targets
    ''' the same file.
    ''' </summary>
    Sub logMDMGEBReport(ByVal payment As String, ByVal f As String, ByVal fdt As String, ByVal totalrecords As Integer)
        Dim filename As String = fdt + "_" + payment + ".dat"
        If Not System.IO.Directory.Exists(root & "log\mdmgebreport\" & DateTime.Now.ToString("yyMM")) Then
            System.IO.Directory.CreateDirectory(root & "log\mdmgebreport\" & DateTime.Now.ToString("yyMM"))
        End If
        filename = DateTime.Now.ToString("yyMM") + "\" + filename
        Dim logdic As New Dictionary(Of String, String)
        logdic.Add("Filename", f)
        logdic.Add("Payment", payment)
        ' Concatenating with an empty string turns the integer into text for the string
        ' dictionary.
        logdic.Add("TotalRecords", totalrecords & "")
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\mdmgebreport\" & filename, logdic)


    End Sub
    ''' <summary>
    ''' Uses a yyMM month folder holding daily yyMMdd files. The stored "Filename" includes the
    ''' month prefix, so it is a path relative to log\epf\.
    ''' </summary>
    Sub logEPF()
        enc_special = ""
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        If Not System.IO.Directory.Exists(root & "log\epf\" & DateTime.Now.ToString("yyMM")) Then
            System.IO.Directory.CreateDirectory(root & "log\epf\" & DateTime.Now.ToString("yyMM"))
        End If
        filename = DateTime.Now.ToString("yyMM") + "\" + filename
        logdic.Add("Filename", filename)
        logdic.Add("Type", "EPF")
        logdic.Add("Log Description", log)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\epf\" & filename, logdic)


    End Sub

    ''' <summary>
    ''' Same layout as logEPF, under log\ejf\.
    ''' </summary>
    Sub logEJF()
        enc_special = ""
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        If Not System.IO.Directory.Exists(root & "log\ejf\" & DateTime.Now.ToString("yyMM")) Then
            System.IO.Directory.CreateDirectory(root & "log\ejf\" & DateTime.Now.ToString("yyMM"))
        End If
        filename = DateTime.Now.ToString("yyMM") + "\" + filename
        logdic.Add("Filename", filename)
        logdic.Add("Type", "EJF")
        logdic.Add("Log Description", log)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\ejf\" & filename, logdic)


    End Sub
    Sub logUAL()
        enc_special = ""
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        If Not System.IO.Directory.Exists(root & "log\ual\" & DateTime.Now.ToString("yyMM")) Then
            System.IO.Directory.CreateDirectory(root & "log\ual\" & DateTime.Now.ToString("yyMM"))
        End If
        filename = DateTime.Now.ToString("yyMM") + "\" + filename
        logdic.Add("Filename", filename)
        logdic.Add("Type", "UAL")
        logdic.Add("Log Description", log)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\ual\" & filename, logdic)


    End Sub

    ''' <summary>
    ''' Same monthly layout as logEPF but leaves enc_special untouched.
    ''' </summary>
    Sub logSEL()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        If Not System.IO.Directory.Exists(root & "log\sel\" & DateTime.Now.ToString("yyMM")) Then
            System.IO.Directory.CreateDirectory(root & "log\sel\" & DateTime.Now.ToString("yyMM"))
        End If
        filename = DateTime.Now.ToString("yyMM") + "\" + filename
        logdic.Add("Filename", filename)
        logdic.Add("Type", "SEL")
        logdic.Add("Log Description", log)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\sel\" & filename, logdic)


    End Sub
    ''' <summary>
    ''' Writes daily files directly under log\br\ with no month folder and no Status field.
    ''' </summary>
    Sub logBR()
        Dim filename As String = Date.Now.ToString("yyMMdd") + ".dat"
        Dim logdic As New Dictionary(Of String, String)
        logdic.Add("Filename", filename)
        logdic.Add("Type", "BR")
        logdic.Add("Log Description", log)
        logdic.Add("Username", current_username)
        logdic.Add("Date and Time", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        fw.InsertRecord(root & "log\br\" & filename, logdic)


    End Sub

#End Region
#Region "Pid"
    ''' <summary>
    ''' Removes any .pid file in root\system\ last written more than one minute ago. GetFiles itself
    ''' is outside the Try, so a missing system folder raises to the caller.
    ''' </summary>
    Sub checkPid()
        Dim pidPath = root & "system\"
        Dim fileNames() As String
        fileNames = System.IO.Directory.GetFiles(pidPath, "*.pid")
        For Each fn In fileNames

            ' A failure on one file is swallowed, so the loop still goes on to the remaining
            ' files.
            Try
                ' For example, a file last written at 10:00:00 becomes deletable once the clock
                ' passes 10:01:00.
                Dim pidtime = System.IO.File.GetLastWriteTime(fn).AddMinutes(1)
                If pidtime.Ticks < Now.Ticks Then
                    System.IO.File.Delete(fn)
                End If
            Catch ex As Exception

            End Try
        Next

    End Sub
    ''' <summary>
    ''' Creates or overwrites username.pid with the current time, which also refreshes its
    ''' last-write time. A session that calls this at least once a minute therefore keeps its file
    ''' from being purged by checkPid.
    ''' </summary>
    Sub writePid()
        Dim pidPath = root & "system\"
        Dim writer As System.IO.StreamWriter
        Dim userpidpath As String = pidPath & current_username & ".pid"


        writer = New System.IO.StreamWriter(userpidpath)
        writer.WriteLine(Now.ToString)

        writer.Close()
    End Sub
#End Region
#Region "Validation"
    ''' <summary>
    ''' Allowed characters are letters, digits, space, hyphen, parentheses, dot, colon, comma and
    ''' plus. The function returns True when any other character appears, and an empty string
    ''' returns False. When iscontrol is True, the input is not examined and the result is False.
    ''' iscontrol is passed ByRef but never changed.
    ''' </summary>
    Function hasWildCharacters(ByVal strInput As String, ByRef iscontrol As Boolean) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9 \-().:,+]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput

        If iscontrol Then
            Return False
        End If

        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Same character class as hasWildCharacters, without the iscontrol bypass.
    ''' </summary>
    Function hasWildCharacters_mgeb(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9 \-().:,+]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else

            Return False
        End If

    End Function
    ''' <summary>
    ''' True if the string contains anything other than ASCII letters and digits; validate applies
    ''' it to the last character of an email.
    ''' </summary>
    Function hasWildAlphaNumeric_mgeb(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else

            Return False
        End If

    End Function
    ''' <summary>
    ''' Luhn check: walking from the rightmost digit, every second digit is doubled, and 9 is
    ''' subtracted when the result exceeds 9. The string passes when the total is a multiple of 10.
    ''' For "59", 9 plus 5*2=10 minus 9 gives 9+1=10, so it passes. An empty string totals 0 and
    ''' also passes.
    ''' </summary>
    Function Mod10(ByVal v As String) As Boolean

        Dim flag As Boolean = False
        Dim m10 As Integer = 0
        Dim m10v As Integer = 0
        Dim pos As Integer

        For I As Integer = v.Length - 1 To 0 Step -1
            ' A non-digit contributes 0 instead of stopping the check.
            If Not Integer.TryParse(v.Substring(I, 1), m10v) Then
                m10v = 0 ' Non-numeric character found (should never occur)
            End If
            ' pos counts from the right starting at 0, so the rightmost digit is never doubled.
            If pos Mod 2 = 1 Then
                m10v = m10v * 2
            End If
            If m10v > 9 Then m10v -= 9
            m10 += m10v
            pos += 1
        Next

        If m10 Mod 10 > 0 Then
            Return False
        Else
            Return True
        End If

    End Function
    Function hasWildEmails_mgeb(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9@.,_-]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else
            If Not strInput.Contains("@") Then
                Return True
            End If
            If Not strInput.Contains(".") Then
                Return True
            End If
            Return False
        End If

    End Function
    ''' <summary>
    ''' Allowed characters are letters, digits, space and slash.
    ''' </summary>
    Function hasWildBeneIdentityType_mgeb(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9 /]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else

            Return False
        End If

    End Function
    ''' <summary>
    ''' True when a character falls outside this wide punctuation set.
    ''' </summary>
    Function bankname_mgeb(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9 -:().,+/?{}!%&*<>;@#_$~|`\[\]^""""""]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else

            Return False
        End If

    End Function
    ''' <summary>
    ''' Digits and dots pass the regex, but the text must also satisfy IsNumeric. "12.50" returns
    ''' False, while "1.2.3" and "" both return True.
    ''' </summary>
    Function hasWildDigits(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^0-9.]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then

            Return True
        Else
            If Not IsNumeric(strInput) Then
                Return True
            End If
            Return False
        End If

    End Function
    ''' <summary>
    ''' Only digits may appear, and the same IsNumeric test applies, so an empty string returns
    ''' True.
    ''' </summary>
    Function hasWildDigits_nodot(ByVal strInput As String) As Boolean
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^0-9]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        Dim loMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(lcInput, lcPattern)

        If loMatch.Success Then
            Return True
        Else

            If Not IsNumeric(strInput) Then
                Return True
            End If
            Return False
        End If

    End Function
    ''' <summary>
    ''' This class omits the plus sign that hasWildCharacters accepts, so "+" is stripped here:
    ''' "A+B#1" becomes "AB1".
    ''' </summary>
    Function replaceWildCharacters(ByVal strInput As String) As String
        Dim loRegex As System.Text.RegularExpressions.Regex
        Dim lcPattern As String = "[^a-zA-Z0-9 \-().:,]"
        Dim lcReplace As String = ""
        Dim lcInput As String = strInput
        ' Get rid of non-entities
        lcInput = System.Text.RegularExpressions.Regex.Replace(lcInput, lcPattern, lcReplace)
        Return lcInput
    End Function
    ''' <summary>
    ''' Cleans the box's text with replaceWildCharacters and keeps the caret where it was, moved
    ''' back by the characters removed, so further typing goes in at the same place.
    ''' </summary>
    Sub replaceWildCharacters(ByVal box As TextBox)
        Dim caretPos As Integer = box.SelectionStart
        Dim oldLength As Integer = box.Text.Length
        box.Text = replaceWildCharacters(box.Text)
        ' The caret moves back by the number of characters removed and is clamped to 0..length.
        ' With the caret at 5 in a 5-character text trimmed to 3, it lands at 3.
        box.SelectionStart = Math.Max(0, Math.Min(caretPos - (oldLength - box.Text.Length), box.Text.Length))
    End Sub
#End Region

End Module
