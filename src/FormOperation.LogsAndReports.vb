' Builds filtered HTML reports for three kinds of log (system error, user activity, encrypt file)
' and a data report, then shows each report in its own WebBrowser control. Each log filter handler
' first collects record strings from .dat files directly in root & "log\<kind>" and from
' numerically named subfolders. It then parses each record with fr.ReadRecord and turns the
' records into table rows. The print and Excel handlers act on whatever page was last written into
' the matching browser, so the matching filter decides their content. The encrypt handler writes a
' chosen file to a .mzh file through fw. State shared with the rest of the form includes root, fw,
' fr, log, enc_special and current_special.
Imports System.IO
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    Private Sub ButtonSELfilter_Click(sender As Object, e As EventArgs) Handles ButtonSELfilter.Click
        ' Lookup directories and records
        Dim di As DirectoryInfo = New DirectoryInfo(root & "log\sel")
        ' Two levels are searched: .dat files directly in log\sel, and .dat files inside
        ' subfolders with numeric names. Root files are matched on their full numeric name.
        ' Subfolders are matched first on the first four characters of each picker's text, and
        ' then their files are matched the same way as root files.
        Dim dis() As DirectoryInfo = di.GetDirectories()
        Dim fis() As FileInfo = di.GetFiles()
        Dim lists As List(Of String) = New List(Of String)
        Dim found As Boolean
        For Each fi In fis
            ' Once ".dat" is removed, any name that is not numeric (for example notes.dat or
            ' 12.txt) is skipped here, before CLng can throw on it.
            If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                Continue For
            End If
            ' Both bounds are inclusive and compared as whole numbers, so each picker's Text must
            ' convert with CLng or this throws. Example: pickers reading 20240101 and 20240131
            ' accept 20240101.dat and 20240131.dat but reject 20240201.dat.
            If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerSELfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerSELto.Text) Then
                ' The "Log Description" field name and the text box contents are passed for each
                ' file in range. A Nothing result adds nothing, and any array is appended in file
                ' order.
                Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxSELlog.Text)
                If results IsNot Nothing Then
                    lists.AddRange(results)
                End If
            End If
        Next
        ' The string-to-Long conversion takes the first four characters of each picker. With
        ' 20240101 to 20250131, only subfolders named 2024 and 2025 are opened.
        Dim dateBegin As Long = DateTimePickerSELfrom.Text.Substring(0, 4)
        Dim dateEnd As Long = DateTimePickerSELto.Text.Substring(0, 4)
        For Each di In dis
            If Not IsNumeric(di.Name) Then
                Continue For
            End If
            If CLng(di.Name) >= dateBegin And CLng(di.Name) <= dateEnd Then
                ' Reusing fis does not disturb the root pass, which has already finished. Files
                ' here get the same full-value range test as the root files.
                fis = di.GetFiles()
                For Each fi In fis
                    If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                        Continue For
                    End If
                    If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerSELfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerSELto.Text) Then
                        Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxSELlog.Text)
                        If results IsNot Nothing Then
                            lists.AddRange(results)
                        End If
                    End If
                Next
            End If
        Next
        ' Numbers the rows actually written, starting at 1.
        Dim lastReply As Integer = 0

        ' Lookup data and generate HTML code
        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim reply As String() = lists.ToArray()
        Dim firstRecord As Boolean = True
        ' Each collected string is parsed into fields, and blank entries are dropped first.
        For Each rep In reply
            If rep = "" Then
                Continue For
            End If
            Dim fields = fr.ReadRecord(rep)
            ' A record missing a Filename or Type key, or whose Type is not SEL, blanks the
            ' browser and ends the handler. Every row built so far is discarded, so a report
            ' appears only when every non-empty record passes both checks.
            If Not ContainsDic(fields.Keys, "Filename") Or Not ContainsDic(fields.Keys, "Type") Then
                WebBrowserSEL.Navigate("about:blank")
                WebBrowserSEL.Document.OpenNew(False)
                WebBrowserSEL.Document.Write("")
                WebBrowserSEL.Refresh()
                Exit Sub
            End If
            If fields("Type") <> "SEL" Then
                WebBrowserSEL.Navigate("about:blank")
                WebBrowserSEL.Document.OpenNew(False)
                WebBrowserSEL.Document.Write("")
                WebBrowserSEL.Refresh()
                Exit Sub
            End If
            ' The title bar and column headings are added once, just before the first row. The
            ' empty-result branch below supplies its own heading.
            If firstRecord Then
                html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>System Error Log : " + DateTimePickerSELfrom.Text + " - " + DateTimePickerSELto.Text + "</b></td></tr></table><div>&nbsp;</div>"
                html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td><b>Log Description</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                firstRecord = False
            End If
            lastReply += 1
            ' Field values go into the HTML as they stand. A record lacking Log Description or
            ' Date and Time makes the lookup throw out of the handler. The trailing &nbsp; keeps
            ' an empty cell visible.
            html &= "<tr><td>" & lastReply & "&nbsp;</td><td>" + fields("Log Description") + "&nbsp;</td><td>" + fields("Date and Time") + "&nbsp;</td></tr>"
            found = True
        Next
        ' found stays False only when no row was written. The shared closing tag below then ends
        ' this no-record table instead.
        If Not found Then
            html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>System Error Log : " + DateTimePickerSELfrom.Text + " - " + DateTimePickerSELto.Text + "</b></td></tr></table><div>&nbsp;</div>"
            html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
        End If
        ' One </table> closes whichever table was opened last: the row table or the no-record
        ' table.
        html &= "</table></body></html>"

        ' Display content with WebBrowser
        WebBrowserSEL.Navigate("about:blank")
        ' Navigating to about:blank, opening a new document and writing the HTML into it replaces
        ' the whole page. The early exits run the same steps with an empty string to clear the
        ' view.
        WebBrowserSEL.Document.OpenNew(False)
        WebBrowserSEL.Document.Write(html)
        WebBrowserSEL.Refresh()
    End Sub

    Private Sub ButtonUALfilter_Click(sender As Object, e As EventArgs) Handles ButtonUALfilter.Click
        ' Lookup directories and records
        Dim di As DirectoryInfo = New DirectoryInfo(root & "log\ual")
        Dim dis() As DirectoryInfo = di.GetDirectories()
        Dim fis() As FileInfo = di.GetFiles()
        Dim lists As List(Of String) = New List(Of String)
        Dim found As Boolean = False
        For Each fi In fis
            If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                Continue For
            End If
            If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerUALfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerUALto.Text) Then
                Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxUALlog.Text)
                If results IsNot Nothing Then
                    lists.AddRange(results)
                End If
            End If
        Next
        Dim dateBegin As Long = DateTimePickerUALfrom.Text.Substring(0, 4)
        Dim dateEnd As Long = DateTimePickerUALto.Text.Substring(0, 4)
        For Each di In dis
            If Not IsNumeric(di.Name) Then
                Continue For
            End If
            If CLng(di.Name) >= dateBegin And CLng(di.Name) <= dateEnd Then
                fis = di.GetFiles()
                For Each fi In fis
                    If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                        Continue For
                    End If
                    If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerUALfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerUALto.Text) Then
                        Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxUALlog.Text)
                        If results IsNot Nothing Then
                            lists.AddRange(results)
                        End If
                    End If
                Next
            End If
        Next
        Dim lastReply As Integer = 0

        ' Lookup data and generate HTML code
        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim reply As String() = lists.ToArray()
        Dim firstRecord As Boolean = True
        For Each rep In reply
            If rep = "" Then
                Continue For
            End If
            Dim fields = fr.ReadRecord(rep)
            ' Same rule as the other logs: one record without Filename or Type, or whose Type is
            ' not UAL, clears the view and abandons the report.
            If Not ContainsDic(fields.Keys, "Filename") Or Not ContainsDic(fields.Keys, "Type") Then
                WebBrowserUAL.Navigate("about:blank")
                WebBrowserUAL.Document.OpenNew(False)
                WebBrowserUAL.Document.Write("")
                WebBrowserUAL.Refresh()
                Exit Sub
            End If
            If fields("Type") <> "UAL" Then
                WebBrowserUAL.Navigate("about:blank")
                WebBrowserUAL.Document.OpenNew(False)
                WebBrowserUAL.Document.Write("")
                WebBrowserUAL.Refresh()
                Exit Sub
            End If
            If firstRecord Then
                html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='4'><b>User Activity Log : " + DateTimePickerUALfrom.Text + " - " + DateTimePickerUALto.Text + "</b></td></tr></table><div>&nbsp;</div>"
                ' This table has four columns, with Username placed between the number and the
                ' description.
                html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td width='20%'><b>Username</b></td><td width='55%'><b>Log Description</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                firstRecord = False
            End If
            ' Unlike the other two logs, a failure while building a row, such as a missing
            ' Username key, drops just that row. lastReply rises only after the row is appended,
            ' so numbering stays contiguous. found is set either way, so if every row fails the
            ' headings appear with no rows and no "No Record Found" line.
            Try
                html &= "<tr><td>" & (lastReply + 1) & "&nbsp;</td><td>" + fields("Username") + "&nbsp;</td><td>" + fields("Log Description") + "&nbsp;</td><td>" + fields("Date and Time") + "&nbsp;</td></tr>"
                lastReply += 1
            Catch ex As Exception
            End Try
            found = True
        Next
        If Not found Then
            ' Reached only when no non-empty record got past the checks above.
            html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>User Activity Log : " + DateTimePickerUALfrom.Text + " - " + DateTimePickerUALto.Text + "</b></td></tr></table><div>&nbsp;</div>"
            html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
        End If
        html &= "</table></body></html>"

        ' Display content with WebBrowser
        WebBrowserUAL.Navigate("about:blank")
        WebBrowserUAL.Document.OpenNew(False)
        WebBrowserUAL.Document.Write(html)
        WebBrowserUAL.Refresh()
    End Sub

    Private Sub ButtonUALPrint_Click(sender As Object, e As EventArgs) Handles ButtonUALPrint.Click
        ' Each print handler opens the print dialog for the page last written into its own
        ' browser, so the matching filter run decides what is printed.
        WebBrowserUAL.ShowPrintDialog()
    End Sub

    Private Sub ButtonSELPrint_Click(sender As Object, e As EventArgs) Handles ButtonSELPrint.Click
        WebBrowserSEL.ShowPrintDialog()
    End Sub

    Private Sub ButtonEPFPrint_Click(sender As Object, e As EventArgs) Handles ButtonEPFPrint.Click
        WebBrowserEPF.ShowPrintDialog()
    End Sub

    Private Sub ButtonRPrint_Click(sender As Object, e As EventArgs) Handles ButtonRPrint.Click
        WebBrowserR.ShowPrintDialog()
    End Sub

    Private Sub ButtonSELexcel_Click(sender As Object, e As EventArgs) Handles ButtonSELexcel.Click
        ' The export writes the browser's current HTML text unchanged to the chosen path.
        ' StreamWriter(path) overwrites an existing file and uses UTF-8.
        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then
            Dim filename As String = SaveFileDialogExcel.FileName
            Dim w As StreamWriter = New StreamWriter(filename)
            w.Write(WebBrowserSEL.DocumentText)
            w.Close()
            ' log is set before MsgBox and logUAL() run. The four export handlers differ only in
            ' browser and message code.
            log = "OP-0001 : Excel has been successfully saved as " + filename
            MsgBox(log)
            logUAL()
        End If
    End Sub

    Private Sub ButtonUALexcel_Click(sender As Object, e As EventArgs) Handles ButtonUALexcel.Click
        ' Same export as above, for the user activity view.
        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then
            Dim filename As String = SaveFileDialogExcel.FileName
            Dim w As StreamWriter = New StreamWriter(filename)
            w.Write(WebBrowserUAL.DocumentText)
            w.Close()
            log = "OP-0002 :  Excel has been successfully saved as " + filename
            MsgBox(log)
            logUAL()
        End If
    End Sub

    Private Sub ButtonEPFexcel_Click(sender As Object, e As EventArgs) Handles ButtonEPFexcel.Click
        ' Same export as above, for the encrypt file log view.
        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then
            Dim filename As String = SaveFileDialogExcel.FileName
            Dim w As StreamWriter = New StreamWriter(filename)
            w.Write(WebBrowserEPF.DocumentText)
            w.Close()
            log = "OP-0003 : Excel has been successfully saved as " + filename
            MsgBox(log)
            logUAL()
        End If
    End Sub

    Private Sub ButtonRexcel_Click(sender As Object, e As EventArgs) Handles ButtonRexcel.Click
        ' Same export as above, for the report view built by ButtonRfilter_Click.
        If SaveFileDialogExcel.ShowDialog = DialogResult.OK Then
            Dim filename As String = SaveFileDialogExcel.FileName
            Dim w As StreamWriter = New StreamWriter(filename)
            w.Write(WebBrowserR.DocumentText)
            w.Close()
            log = "OP-0004 : Excel has been successfully saved as " + filename
            MsgBox(log)
            logUAL()
        End If
    End Sub

    Private Sub ButtonEPFfilter_Click(sender As Object, e As EventArgs) Handles ButtonEPFfilter.Click
        ' Lookup directories and records
        Dim di As DirectoryInfo = New DirectoryInfo(root & "log\epf")
        ' Same two-level search as the other logs, over log\epf with the EPF pickers and text box.
        Dim dis() As DirectoryInfo = di.GetDirectories()
        Dim fis() As FileInfo = di.GetFiles()
        Dim lists As List(Of String) = New List(Of String)
        Dim found As Boolean = False
        For Each fi In fis
            If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                Continue For
            End If
            If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerEPFfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerEPFto.Text) Then
                Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxEPFlog.Text)
                If results IsNot Nothing Then
                    lists.AddRange(results)
                End If
            End If
        Next
        Dim dateBegin As Long = DateTimePickerEPFfrom.Text.Substring(0, 4)
        Dim dateEnd As Long = DateTimePickerEPFto.Text.Substring(0, 4)
        For Each di In dis
            If Not IsNumeric(di.Name) Then
                Continue For
            End If
            If CLng(di.Name) >= dateBegin And CLng(di.Name) <= dateEnd Then
                fis = di.GetFiles()
                For Each fi In fis
                    If Not IsNumeric(fi.Name.Replace(".dat", "")) Then
                        Continue For
                    End If
                    If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerEPFfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerEPFto.Text) Then
                        Dim results() As String = fw.FilterRecords(fi.FullName, "Log Description", TextBoxEPFlog.Text)
                        If results IsNot Nothing Then
                            lists.AddRange(results)
                        End If
                    End If
                Next
            End If
        Next
        Dim lastReply As Integer = 0

        ' Lookup data and generate HTML code
        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim reply As String() = lists.ToArray()
        Dim firstRecord As Boolean = True
        For Each rep In reply
            If rep = "" Then
                Continue For
            End If
            Dim fields = fr.ReadRecord(rep)
            If Not ContainsDic(fields.Keys, "Filename") Or Not ContainsDic(fields.Keys, "Type") Then
                WebBrowserEPF.Navigate("about:blank")
                WebBrowserEPF.Document.OpenNew(False)
                WebBrowserEPF.Document.Write("")
                WebBrowserEPF.Refresh()
                Exit Sub
            End If
            ' Records must have Type EPF; any other record clears the view as in the other logs.
            If fields("Type") <> "EPF" Then
                WebBrowserEPF.Navigate("about:blank")
                WebBrowserEPF.Document.OpenNew(False)
                WebBrowserEPF.Document.Write("")
                WebBrowserEPF.Refresh()
                Exit Sub
            End If
            If firstRecord Then
                html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Encrypt File Log : " + DateTimePickerEPFfrom.Text + " - " + DateTimePickerEPFto.Text + "</b></td></tr></table><div>&nbsp;</div>"
                ' Three columns, with Log Description fixed at 75% width.
                html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td width='75%'><b>Log Description</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                firstRecord = False
            End If
            lastReply += 1
            html &= "<tr><td>" & lastReply & "&nbsp;</td><td>" + fields("Log Description") + "&nbsp;</td><td>" + fields("Date and Time") + "&nbsp;</td></tr>"
            found = True
        Next
        If Not found Then
            html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Encrypt File Log : " + DateTimePickerEPFfrom.Text + " - " + DateTimePickerEPFto.Text + "</b></td></tr></table><div>&nbsp;</div>"
            html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
        End If
        html &= "</table></body></html>"

        ' Display content with WebBrowser
        WebBrowserEPF.Navigate("about:blank")
        WebBrowserEPF.Document.OpenNew(False)
        WebBrowserEPF.Document.Write(html)
        WebBrowserEPF.Refresh()
    End Sub

    Private Sub ButtonRfilter_Click(sender As Object, e As EventArgs) Handles ButtonRfilter.Click
        ' Lookup directories and records
        Dim di As DirectoryInfo = New DirectoryInfo(root & "data")
        ' Only subfolders of root\data are scanned, never files directly in data. Each accepted
        ' file gets a line count in dics and a title in dicTitle, both keyed by file name.
        Dim dis() As DirectoryInfo = di.GetDirectories()
        Dim dics As Dictionary(Of String, Integer) = New Dictionary(Of String, Integer)
        Dim dic As Dictionary(Of String, String)
        Dim dicTitle As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Dim fis() As FileInfo
        ' count numbers the rows shown, and totalCount sums the line counts of every accepted
        ' file.
        Dim count As Integer = 0
        Dim totalCount As Long = 0
        Dim found As Boolean = False
        Dim dateGenerate As String = Nothing
        For Each di In dis
            If IsNumeric(di.Name) Then
                ' A folder passes if its six-character numeric name lies in the full picker range,
                ' or its four-character name lies between the pickers' first four characters.
                ' Example: pickers 240301 to 240331 accept folders 240315 and 2403 but not 240401
                ' or 2404. Names of other lengths never pass.
                If (CLng(di.Name) >= CLng(DateTimePickerRfrom.Text) And CLng(di.Name) <= CLng(DateTimePickerRto.Text) And di.Name.Length = 6) Or (CLng(di.Name) >= CLng(DateTimePickerRfrom.Text.Substring(0, 4)) And CLng(di.Name) <= CLng(DateTimePickerRto.Text.Substring(0, 4)) And di.Name.Length = 4) Then
                    fis = di.GetFiles("*.dat")
                    For Each fi In fis
                        ' Files whose name contains "temp" are skipped before any numeric test.
                        If fi.Name.Contains("temp") Then
                            Continue For
                        End If
                        ' After Yes is removed, the first six characters must be digits within the
                        ' picker range. A shorter or non-numeric name throws here, because And
                        ' evaluates both sides.
                        If Not (CLng(fi.Name.Replace("Yes", "").Substring(0, 6)) >= CLng(DateTimePickerRfrom.Text) And CLng(fi.Name.Replace("Yes", "").Substring(0, 6)) <= CLng(DateTimePickerRto.Text)) Then
                            Continue For
                        End If
                        ' Files whose path contains \Yes are counted only when current_special is
                        ' non-empty.
                        If current_special = "" And fi.FullName.Contains("\Yes") Then
                            Continue For
                        End If
                        ' GIRO filter is a case-insensitive substring match on the file name. An
                        ' empty box keeps every file.
                        If Not String.IsNullOrEmpty(TextBoxRgiro.Text) AndAlso Not fi.Name.ToUpper.Contains(TextBoxRgiro.Text.ToUpper) Then
                            Continue For
                        End If
                        ' Count number of lines directly
                        Dim sr1 As System.IO.StreamReader
                        sr1 = New System.IO.StreamReader(fi.FullName, System.Text.Encoding.Default)
                        ' The count is the number of CRLF-separated pieces minus one. A file of
                        ' three CRLF-terminated lines splits into four pieces (the last empty),
                        ' giving 3. A final line without CRLF is not counted.
                        Dim block() As String = Split(sr1.ReadToEnd, vbCrLf)
                        sr1.Close()
                        ' The title defaults to N/A and is added before the title filter, so a
                        ' file filtered out still has an entry. Dictionary.Add throws on a
                        ' repeated key, so the same file name in two accepted folders stops the
                        ' report.
                        dicTitle.Add(fi.Name, "N/A")
                        ' enc_special holds current_special while this file's records are read
                        ' through fr. ButtonEPFencrypt_Click uses the same pairing around its
                        ' writes.
                        enc_special = current_special
                        Dim blocks() As String = fr.ReadFile(fi.FullName)
                        For Each rec In blocks
                            If rec = "" Then
                                Continue For
                            End If
                            dic = fr.ReadRecord(rec)
                            ' If several records carry a title, the last one read wins.
                            If ContainsDic(dic.Keys, "title") Then
                                dicTitle(fi.Name) = dic("title")
                            End If
                        Next
                        ' The title filter is a case-insensitive substring match on the resolved
                        ' title. A file left at N/A survives only if the box is empty or holds
                        ' part of "N/A".
                        If Not String.IsNullOrEmpty(TextBoxRtitle.Text) AndAlso Not dicTitle(fi.Name).ToUpper.Contains(TextBoxRtitle.Text.ToUpper) Then
                            Continue For
                        End If
                        ' Only files passing every filter reach dics and totalCount.
                        dics.Add(fi.Name, block.Length - 1)
                        totalCount += (block.Length - 1)
                        enc_special = ""
                    Next
                End If
            End If
        Next

        ' Lookup data and generate HTML code
        Dim html As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim firstRecord As Boolean = True
        For Each key As String In dics.Keys
            ' Headings are written on the first key, before the zero-count check, so they appear
            ' even if that file is then skipped.
            If firstRecord Then
                html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>Report : " + DateTimePickerRfrom.Text + " - " + DateTimePickerRto.Text + "</b></td></tr></table><div>&nbsp;</div>"
                html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td><b>GIRO Batch</b></td><td><b>Title</b></td><td width='20%'><b>Date</b></td><td><b>Total Records</b></td></tr>"
                firstRecord = False
            End If
            ' Files with zero counted lines get no row; they also added nothing to totalCount.
            If dics(key) = 0 Then
                Continue For
            End If
            count += 1
            ' Take nine characters, or six if an underscore falls within them, drop Yes, then
            ' rearrange as positions 5-6 / 3-4 / "20" + 1-2. Example: Yes240315A.dat gives
            ' Yes240315, then 240315, then 15/03/2024. 240315_A.dat gives 240315 and the same
            ' date.
            dateGenerate = key.Substring(0, 9)
            If dateGenerate.Contains("_") Then
                dateGenerate = key.Substring(0, 6)
            End If
            dateGenerate = dateGenerate.Replace("Yes", "")
            dateGenerate = dateGenerate.Substring(4, 2) + "/" + dateGenerate.Substring(2, 2) + "/20" + dateGenerate.Substring(0, 2)
            ' The displayed name swaps .dat for .mzh and Yes for SP. The title only gets the
            ' extension swap.
            html &= "<tr><td>" & count & "&nbsp;</td><td>" + key.Replace(".dat", ".mzh").Replace("Yes", "SP") + "&nbsp;</td><td>" + dicTitle(key).Replace(".dat", ".mzh") + "&nbsp;</td><td>" + dateGenerate + "&nbsp;</td><td align='right'>&nbsp;" & dics(key) & "</td></tr>"
            found = True
        Next
        ' With no rows shown, a no-record table is opened, and the All Records line below is
        ' appended to whichever table is open.
        If Not found Then
            html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Report : " + DateTimePickerRfrom.Text + " - " + DateTimePickerRto.Text + "</b></td></tr></table><div>&nbsp;</div>"
            html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='5'><b>No Record Found.</b></td></tr>"
        End If
        ' Zero-count files add nothing, so totalCount equals the sum of the counts shown.
        html &= "<tr><td colspan='4'><b>All Records</b></td><td align='right'><b>" & totalCount & "</b></td></tr>"
        html &= "</table></body></html>"

        ' Display content with WebBrowser
        WebBrowserR.Navigate("about:blank")
        WebBrowserR.Document.OpenNew(False)
        WebBrowserR.Document.Write(html)
        WebBrowserR.Refresh()
    End Sub

    ''' <summary>
    ''' After confirmation, writes the chosen text file to the same path with its extension replaced by .mzh.
    ''' </summary>
    Private Sub ButtonEPFencrypt_Click(sender As Object, e As EventArgs) Handles ButtonEPFencrypt.Click
        If OpenFileDialogEPF.ShowDialog = DialogResult.OK Then
            ' The .mzh path is built with the same ChangeExtension in the prompt, in both writes and in
            ' the log message. Only the file's extension is replaced, so keep these four in
            ' step.
            Dim result As Integer = MsgBox("Confirm to save the encrypted GIRO File as " & Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh") & "?", MsgBoxStyle.YesNo, "Generate GIRO File")
            ' Answering No returns before anything is read or written.
            If result = vbNo Then
                Exit Sub
            End If
            ' enc_special holds current_special only for the two writes below and is cleared after
            ' them.
            enc_special = current_special
            Dim sr1 As System.IO.StreamReader
            ' The whole chosen file is read as one string with the system default encoding before
            ' either write.
            sr1 = New System.IO.StreamReader(OpenFileDialogEPF.FileName, System.Text.Encoding.Default)
            Dim theBlock As String = sr1.ReadToEnd
            sr1.Close()
            ' Both calls target the same .mzh path: current_accountname is passed first, then the
            ' file's full text.
            fw.InsertText(Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh"), current_accountname)
            fw.InsertText(Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh"), theBlock)
            enc_special = ""
            log = "OP-0010 : File has been successfully encrypted as " + Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh")
            MsgBox(log)
            ' Unlike the exports, this handler calls logEPF() as well as logUAL(), both after log
            ' holds the success message.
            logEPF()
            logUAL()
        End If
    End Sub
End Class
