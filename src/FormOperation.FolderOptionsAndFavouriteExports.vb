' Covers several FormOperation tasks: per-user folder options for the jompay and mgeb categories,
' two date-range reports, and export or print of the pages shown in the form's WebBrowser
' controls. The radio buttons and folder buttons share the folderoption* fields and call
' FOsave_jompay or FOsave_mgeb, which write the user's full settings row each time. Each report
' handler does two passes. First it scans numeric-named subfolders for .dat files and collects
' per-file counts in a dictionary, then it builds one HTML string and writes it into WebBrowserR.
' The export handlers save a browser's HTML text as-is or turn it into a PDF through iTextSharp's
' XMLWorker, and they rely on that browser already holding a page.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.IO
Imports iTextSharp.tool.xml
Imports System.Text.RegularExpressions

Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the current user's row from users.crt into FormCP's shared fields, then opens FormCP
    ''' modally. Role, Status and Special are required keys. If one is missing, the dictionary
    ''' indexer throws KeyNotFoundException and the outer Catch shows a message, but FormCP still
    ''' opens with whatever values those fields already held.
    ''' </summary>
    Private Sub LabelCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCP.Click
        Dim find As String = fw.SeekRecord(root & "system\users.crt", "Username", current_username)
        Dim finder As Dictionary(Of String, String) = fr.ReadRecord(find)
        Try
            FormCP.last_role = finder("Role")
            FormCP.last_status = finder("Status")
            FormCP.last_special = finder("Special")
            Try
                ' The Last Make pair is optional. If either key is absent, both fields are reset
                ' to empty strings, so FormCP does not keep a value left over from an earlier
                ' read.
                FormCP.last_make_username = finder("Last Make Username")
                FormCP.last_make_date = finder("Last Make Date")
            Catch ex As Exception
                FormCP.last_make_username = ""
                FormCP.last_make_date = ""
            End Try
        Catch ex As Exception
            MsgBox("Unable to read user details.")
        End Try
        FormCP.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tooltip appears on enter and is hidden by the paired MouseLeave handler. The length and
    ''' format limits in its text are descriptive only and are not checked in these handlers.
    ''' </summary>
    Private Sub TextBoxPDMbrn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPDMbrn.MouseEnter
        'Show Tooltip
        _ToolTip.Show("Business Registration No." & vbNewLine & "Maxlength: 20" & vbNewLine & "Optional Field", TextBoxPDMbrn) 'Text, Parent Control
    End Sub

    Private Sub TextBoxPDMbrn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPDMbrn.MouseLeave
        'Hide Tooltip
        _ToolTip.Hide(TextBoxPDMbrn)
    End Sub

    Private Sub TextBoxPDMnic_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPDMnic.MouseEnter
        'Show Tooltip
        _ToolTip.Show("New IC of Payee" & vbNewLine & "Maxlength: 12 (Numeric)" & vbNewLine & "Optional Field", TextBoxPDMnic) 'Text, Parent Control
    End Sub

    Private Sub TextBoxPDMnic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxPDMnic.MouseLeave
        'Hide Tooltip
        _ToolTip.Hide(TextBoxPDMnic)
    End Sub

    ''' <summary>
    ''' Lets the user choose the output folder for the jompay category and saves the choice at once.
    ''' </summary>
    Private Sub Button_jompay_Click(sender As Object, e As EventArgs) Handles Button_jompay.Click


        Try
            ' Presetting SelectedPath makes the dialog open at the stored folder. Any exception
            ' from this is swallowed, so the dialog still opens at its default location.
            FolderBrowserDialogFO.SelectedPath = folderoptionjompay_1_path
        Catch ex As Exception

        End Try

        Dim dlgResult As DialogResult = Me.FolderBrowserDialogFO.ShowDialog
        If dlgResult = Windows.Forms.DialogResult.OK Then
            ' Answering No returns before anything changes, so the text box, the stored path and
            ' the settings file all keep their previous values.
            If MsgBox("Confirm saved all files to " & Me.FolderBrowserDialogFO.SelectedPath, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return
            End If
            TextBox_jompay.Text = Me.FolderBrowserDialogFO.SelectedPath
            ' The field must be set before FOsave_jompay runs, because the save reads
            ' folderoptionjompay_1_path rather than the text box.
            folderoptionjompay_1_path = Me.FolderBrowserDialogFO.SelectedPath
            FOsave_jompay()
        End If

    End Sub

    ''' <summary>
    ''' Writes the current user's jompay choice and folder to folderoptionsjompay.crt. The same
    ''' dictionary is used for insert and update, so the Make and Amend fields both carry the
    ''' current user and the current time (day first, 24-hour clock) in either case.
    ''' </summary>
    Sub FOsave_jompay()
        Dim usertempfile As String = root & "system\folderoptionsjompay.crt"
        Dim userTemplist As New Dictionary(Of String, String)
        Dim findupdate As String = ""
        userTemplist.Add("Username", current_username)
        userTemplist.Add("folderoptionjompay_1", folderoptionjompay_1)
        userTemplist.Add("folderoptionjompay_1_path", folderoptionjompay_1_path)
        userTemplist.Add("Last Make Username", current_username)
        userTemplist.Add("Last Amend Username", current_username)
        userTemplist.Add("Last Make Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        userTemplist.Add("Last Amend Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        ' SeekRecord is called only when the file exists. An empty result leads to InsertRecord; a
        ' non-empty one is passed on to UpdateRecord with the new dictionary. A missing file
        ' always takes the insert path.
        If File.Exists(usertempfile) Then
            findupdate = fw.SeekRecord(usertempfile, "Username", current_username)
            If String.IsNullOrEmpty(findupdate) Then
                fw.InsertRecord(usertempfile, userTemplist)
            Else
                fw.UpdateRecord(usertempfile, findupdate, userTemplist)
            End If
        Else
            fw.InsertRecord(usertempfile, userTemplist)
        End If
        ' The shared log field is filled before logUAL() is called. FOsave_mgeb uses the same
        ' OP-0035 code, so the log text does not say which category was saved.
        log = "OP-0035 : Folder options of " & current_username & " successfully saved."
        logUAL()
    End Sub

    ''' <summary>
    ''' Same flow as Button_jompay_Click, but it feeds folderoptionmgeb_1_path and FOsave_mgeb.
    ''' </summary>
    Private Sub Button_mgeb_Click(sender As Object, e As EventArgs) Handles Button_mgeb.Click


        Try
            FolderBrowserDialogFO.SelectedPath = folderoptionmgeb_1_path
        Catch ex As Exception

        End Try

        Dim dlgResult As DialogResult = Me.FolderBrowserDialogFO.ShowDialog
        If dlgResult = Windows.Forms.DialogResult.OK Then
            If MsgBox("Confirm saved all files to " & Me.FolderBrowserDialogFO.SelectedPath, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return
            End If
            TextBox_mgeb.Text = Me.FolderBrowserDialogFO.SelectedPath
            folderoptionmgeb_1_path = Me.FolderBrowserDialogFO.SelectedPath
            FOsave_mgeb()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors FOsave_jompay but writes folderoptionsmgeb.crt. Each category keeps its own file, so
    ''' saving one never rewrites the other's row.
    ''' </summary>
    Sub FOsave_mgeb()
        Dim usertempfile As String = root & "system\folderoptionsmgeb.crt"
        Dim userTemplist As New Dictionary(Of String, String)
        Dim findupdate As String = ""
        userTemplist.Add("Username", current_username)
        userTemplist.Add("folderoptionmgeb_1", folderoptionmgeb_1)
        userTemplist.Add("folderoptionmgeb_1_path", folderoptionmgeb_1_path)
        userTemplist.Add("Last Make Username", current_username)
        userTemplist.Add("Last Amend Username", current_username)
        userTemplist.Add("Last Make Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        userTemplist.Add("Last Amend Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        If File.Exists(usertempfile) Then
            findupdate = fw.SeekRecord(usertempfile, "Username", current_username)
            If String.IsNullOrEmpty(findupdate) Then
                fw.InsertRecord(usertempfile, userTemplist)
            Else
                fw.UpdateRecord(usertempfile, findupdate, userTemplist)
            End If
        Else
            fw.InsertRecord(usertempfile, userTemplist)
        End If
        log = "OP-0035 : Folder options of " & current_username & " successfully saved."
        logUAL()
    End Sub

    ''' <summary>
    ''' Option 1 stores "1" and saves immediately. The folder button stays disabled until option 2
    ''' is clicked, so a folder can only be picked under option 2.
    ''' </summary>
    Private Sub RadioButtonFO_jompay1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFO_jompay1.Click
        RadioButtonFO_jompay2.Checked = False
        folderoptionjompay_1 = "1"
        FOsave_jompay()
        ' Stripping any existing "......" before appending keeps exactly one suffix on repeated
        ' clicks. For example, "X" becomes "X......" and stays "X......" after a second click.
        RadioButtonFO_jompay2.Text = RadioButtonFO_jompay2.Text.Replace("......", "") & "......"
        Button_jompay.Enabled = False
    End Sub

    ''' <summary>
    ''' Option 2 stores "2", saves, removes the "......" suffix and enables the folder button. The
    ''' stored path itself changes only through Button_jompay_Click.
    ''' </summary>
    Private Sub RadioButtonFO_jompay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFO_jompay2.Click
        RadioButtonFO_jompay1.Checked = False
        folderoptionjompay_1 = "2"
        FOsave_jompay()
        RadioButtonFO_jompay2.Text = RadioButtonFO_jompay2.Text.Replace("......", "")
        Button_jompay.Enabled = True
    End Sub

    ''' <summary>
    ''' Same pattern as the jompay radio pair, applied to folderoptionmgeb_1, FOsave_mgeb and
    ''' Button_mgeb.
    ''' </summary>
    Private Sub RadioButtonFO_mgeb1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFO_mgeb1.Click
        RadioButtonFO_mgeb2.Checked = False
        folderoptionmgeb_1 = "1"
        FOsave_mgeb()
        RadioButtonFO_mgeb2.Text = RadioButtonFO_mgeb2.Text.Replace("......", "") & "......"
        Button_mgeb.Enabled = False
    End Sub

    Private Sub RadioButtonFO_mgeb2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonFO_mgeb2.Click
        RadioButtonFO_mgeb1.Checked = False
        folderoptionmgeb_1 = "2"
        FOsave_mgeb()
        RadioButtonFO_mgeb2.Text = RadioButtonFO_mgeb2.Text.Replace("......", "")
        Button_mgeb.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds the report for .dat files under root\datajom and shows it in WebBrowserR. The first
    ''' pass fills Temp (file name to line count) and DicTitle (file name to title). The second pass
    ''' turns Temp's keys, in insertion order, into numbered table rows.
    ''' </summary>
    Private Sub ButtonRJfilter_Click(sender As Object, e As EventArgs) Handles ButtonRJfilter.Click
        Dim root_path As New IO.DirectoryInfo(root & "datajom")
        Dim batch_list As IO.DirectoryInfo() = root_path.GetDirectories
        Dim Temp As New Dictionary(Of String, Integer)
        Dim DicTemp As Dictionary(Of String, String)
        Dim DicTitle As New Dictionary(Of String, String)
        Dim files As IO.FileInfo()
        ' c numbers the rows actually shown. ct sums the line counts of every kept file. show
        ' records whether any row was written.
        Dim c As Integer = 0
        Dim ct As Long = 0
        Dim show As Boolean = False
        Dim bd As String = Nothing
        Dim innerhtml As String
        Dim firstrun As Boolean

        For Each b As IO.DirectoryInfo In batch_list
            ' Folders with non-numeric names are ignored. The pickers' Text must itself be digits,
            ' because CLng converts it for every comparison.
            If IsNumeric(b.Name) Then
                ' And binds tighter than Or. A folder passes when it is six characters long and
                ' inside the full range, or four characters long and inside the range of the
                ' pickers' first four characters. For example, with pickers 110203 and 110210,
                ' folder 110205 passes the first test and folder 1102 passes the second.
                If CLng(b.Name) >= CLng(DateTimePickerRJfrom.Text) And CLng(b.Name) <= CLng(DateTimePickerRJto.Text) And b.Name.Length = 6 Or
                    CLng(b.Name) >= CLng(DateTimePickerRJfrom.Text.Substring(0, 4)) And CLng(b.Name) <= CLng(DateTimePickerRJto.Text.Substring(0, 4)) And b.Name.Length = 4 Then
                    files = b.GetFiles("*.dat")
                    For Each d As IO.FileInfo In files


                        ' The empty branches act as skips, checked in this order: temp files;
                        ' files whose first six characters, after "Yes" is removed, fall outside
                        ' the range; files under a path containing "\Yes" when current_special is
                        ' empty; and files whose name lacks the TextBoxRJOM text, compared
                        ' case-insensitively.
                        If d.Name.Contains("temp") Then

                        ElseIf Not (CLng(d.Name.Replace("Yes", "").Substring(0, 6)) >= CLng(DateTimePickerRJfrom.Text) And CLng(d.Name.Replace("Yes", "").Substring(0, 6)) <= CLng(DateTimePickerRJto.Text)) Then

                        ElseIf current_special = "" And d.FullName.Contains("\Yes") Then


                        ElseIf Not String.IsNullOrEmpty(TextBoxRJOM.Text) AndAlso Not d.Name.ToUpper.Contains(TextBoxRJOM.Text.ToUpper) Then


                        Else
                            ' Each kept file is read twice: once as raw text split on vbNewLine to
                            ' count lines, and once through the rows returned by fr.ReadFile to
                            ' look for a title.
                            Dim tr1 As New StreamReader(d.FullName, System.Text.Encoding.Default)
                            ' The count is lls.Length - 1. A file of three lines that ends in a
                            ' newline splits into four parts, giving 3.
                            Dim lls() As String = Split(tr1.ReadToEnd, vbNewLine)
                            tr1.Close()
                            ' "N/A" remains the title when no row yields a "title" key. If several
                            ' rows carry one, the last one wins.
                            DicTitle.Add(d.Name, "N/A")

                            ' enc_special holds current_special while this file's rows are read
                            ' and is set back to "" after the file's count is stored.
                            enc_special = current_special
                            For Each row As String In fr.ReadFile(d.FullName)
                                If row = "" Then
                                Else
                                    DicTemp = fr.ReadRecord(row)
                                    If ContainsDic(DicTemp.Keys, "title") Then
                                        DicTitle(d.Name) = DicTemp("title")
                                    End If
                                End If
                            Next

                            ' The title filter runs only after reading and compares
                            ' case-insensitively. Continue For moves to the next file without
                            ' adding it to Temp or ct.
                            If Not String.IsNullOrEmpty(TextBoxRJtitle.Text) Then
                                If Not DicTitle(d.Name).ToUpper.Contains(TextBoxRJtitle.Text.ToUpper) Then
                                    Continue For
                                End If
                            End If


                            Temp.Add(d.Name, lls.Length - 1)
                            ct += lls.Length - 1
                            enc_special = ""
                        End If
                    Next
                End If
            End If
        Next


        innerhtml = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"

        firstrun = True

        ' The header table is written at Temp's first key, before that key's count is checked, so
        ' it appears whenever Temp has any entry.
        For Each p In Temp.Keys
            If firstrun Then
                innerhtml &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>Report : " & DateTimePickerRJfrom.Text & " - " & DateTimePickerRJto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td><b>JomPAY Batch</b></td><td><b>Title</b></td><td width='20%'><b>Date</b></td><td><b>Total Records</b></td></tr>"
                firstrun = False
            End If
            ' Files counted as zero lines produce no row and do not advance the numbering,
            ' although they stay in Temp.
            If Temp(p) = 0 Then
                Continue For
            End If
            c += 1
            ' The date comes from the name: take nine characters, cut to six if they contain an
            ' underscore, remove "Yes", and read the rest as two-digit year, month and day. For
            ' example, "YesAABBCC" or "AABBCC_1." both become "AABBCC" and are shown as
            ' "CC/BB/20AA".
            bd = p.Substring(0, 9)
            If bd.Contains("_") Then
                bd = p.Substring(0, 6)
            End If
            bd = bd.Replace("Yes", "")
            bd = bd.Substring(4, 2) & "/" & bd.Substring(2, 2) & "/20" & bd.Substring(0, 2)
            ' Displayed batch names swap ".dat" for ".mzh" and "Yes" for "SP". The title gets the
            ' same extension swap.
            innerhtml &= "<tr><td>" & c & "&nbsp;</td><td>" & p.Replace(".dat", ".mzh").Replace("Yes", "SP") & "&nbsp;</td><td>" & DicTitle(p).Replace(".dat", ".mzh") & "&nbsp;</td><td>" & bd & "&nbsp;</td><td align='right'>&nbsp;" & Temp(p) & "</td></tr>"
            show = True
        Next

        ' When no data row was written, a separate table holding "No Record Found." is opened, so
        ' the total row below still falls inside a table.
        If Not show Then
            innerhtml &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Report : " & DateTimePickerRJfrom.Text & " - " & DateTimePickerRJto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='5'><b>No Record Found.</b></td></tr>"
        End If
        ' The total row shows ct, the sum over every kept file, and closes whichever table is
        ' open.
        innerhtml &= "<tr><td colspan='4'><b>All Records</b></td><td align='right'><b>" & ct & "</b></td></tr>"

        innerhtml &= "</table></body></html>"
        ' Navigating to about:blank and calling OpenNew gives an empty document to Write into,
        ' which replaces the previous report.
        WebBrowserR.Navigate("about:blank")
        WebBrowserR.Document.OpenNew(False)
        WebBrowserR.Document.Write(innerhtml)
        WebBrowserR.Refresh()

    End Sub

    ''' <summary>
    ''' Same two-pass report for root\log\mdmgebreport. Here the row contents come from records that
    ''' carry a "Payment" key, and the total sums their TotalRecords values instead of line counts.
    ''' </summary>
    Private Sub ButtonRMfilter_Click(sender As Object, e As EventArgs) Handles ButtonRMfilter.Click
        Dim root_path As New IO.DirectoryInfo(root & "log\mdmgebreport")
        Dim batch_list As IO.DirectoryInfo() = root_path.GetDirectories
        Dim Temp As New Dictionary(Of String, Integer)
        Dim DicPaymentTemp As Dictionary(Of String, String)
        Dim DicPayment As New Dictionary(Of String, String)
        Dim files As IO.FileInfo()
        Dim c As Integer = 0
        Dim ct As Long = 0
        Dim show As Boolean = False
        Dim bd As String = Nothing
        Dim innerhtml As String

        For Each b As IO.DirectoryInfo In batch_list
            If IsNumeric(b.Name) Then
                If CLng(b.Name) >= CLng(DateTimePickerRMfrom.Text) And CLng(b.Name) <= CLng(DateTimePickerRMto.Text) And b.Name.Length = 6 Or
                    CLng(b.Name) >= CLng(DateTimePickerRMfrom.Text.Substring(0, 4)) And CLng(b.Name) <= CLng(DateTimePickerRMto.Text.Substring(0, 4)) And b.Name.Length = 4 Then
                    files = b.GetFiles("*.dat")
                    For Each d As IO.FileInfo In files
                        ' Characters 2 to 7 of the name are compared with the range. A name
                        ' starting "20AABBCC" is therefore compared on "AABBCC". Unlike the other
                        ' report, there is no temp, special or name skip here.
                        If Not (CLng(d.Name.Substring(2, 6)) >= CLng(DateTimePickerRMfrom.Text) And CLng(d.Name.Substring(2, 6)) <= CLng(DateTimePickerRMto.Text)) Then
                        Else
                            Dim tr1 As New StreamReader(d.FullName, System.Text.Encoding.Default)
                            Dim lls() As String = Split(tr1.ReadToEnd, vbNewLine)
                            tr1.Close()
                            DicPayment.Add(d.Name, "N/A")

                            ' skip becomes true when any Payment record fails a filter and is
                            ' never reset within the file. One failing record therefore excludes
                            ' the whole file, even if other records match.
                            Dim skip = False
                            Dim filect As Long = 0
                            For Each r As String In fr.ReadFile(d.FullName)
                                If r = "" Then
                                Else
                                    DicPaymentTemp = fr.ReadRecord(r)
                                    If ContainsDic(DicPaymentTemp.Keys, "Payment") Then
                                        If Not String.IsNullOrEmpty(TextBoxRMGEB.Text) Then
                                            If Not DicPaymentTemp("Filename").ToUpper.Contains(TextBoxRMGEB.Text.ToUpper) Then
                                                skip = True
                                                ' This Continue For continues the inner loop over
                                                ' records, not the loop over files.
                                                Continue For
                                            End If
                                        End If

                                        If Not String.IsNullOrEmpty(TextBoxRMtitle.Text) Then
                                            If Not DicPaymentTemp("Payment").ToUpper.Contains(TextBoxRMtitle.Text.ToUpper) Then
                                                skip = True
                                                Continue For
                                            End If
                                        End If

                                        ' Only the last matching Payment record's values are kept,
                                        ' joined with "|||||". They are split again when the row
                                        ' is written: tt(0) is Payment, tt(1) is Filename and
                                        ' tt(2) is TotalRecords.
                                        DicPayment(d.Name) = DicPaymentTemp("Payment") & "|||||" & DicPaymentTemp("Filename") & "|||||" & DicPaymentTemp("TotalRecords")
                                        ' TotalRecords must be numeric for CLng. filect adds every
                                        ' matching record, so ct can exceed the sum of the per-row
                                        ' figures when a file holds several Payment records.
                                        filect += CLng(DicPaymentTemp("TotalRecords"))
                                    End If
                                End If
                            Next
                            If Not skip Then
                                ' Temp stores the raw line count only so that empty files can be
                                ' dropped from the table. The figure shown in the row is tt(2).
                                Temp.Add(d.Name, lls.Length - 1)
                                ct += filect
                            End If

                        End If
                    Next
                End If
            End If
        Next
        innerhtml = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim firstrun As Boolean = True
        For Each p In Temp.Keys
            If firstrun Then
                innerhtml &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>Report : " & DateTimePickerRMfrom.Text & " - " & DateTimePickerRMto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td><b>MGeB Batch</b></td><td><b>Payment</b></td><td width='20%'><b>Date</b></td><td><b>Total Records</b></td></tr>"
                firstrun = False
            End If

            If Temp(p) = 0 Then
                Continue For
            End If
            c += 1
            ' For a name starting "20AABBCC", the eight characters are kept as year, month and day
            ' in that order and are shown as "CC/BB/20AA".
            bd = p.Substring(0, 8)
            If bd.Contains("_") Then
                ' Names with "_" among the first eight characters begin with a yyMMdd date, which is
                ' widened to yyyyMMdd before the date is read.
                bd = "20" & p.Substring(0, 6)
            End If
            bd = bd.Substring(6, 2) & "/" & bd.Substring(4, 2) & "/" & bd.Substring(0, 4)
            Dim tt() As String = Split(DicPayment(p), "|||||")
            innerhtml &= "<tr><td>" & c & "&nbsp;</td><td>" & tt(1) & "&nbsp;</td><td>" & tt(0) & "&nbsp;</td><td>" & bd & "&nbsp;</td><td align='right'>&nbsp;" & tt(2) & "</td></tr>"
            show = True
        Next
        If Not show Then
            innerhtml &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Report : " & DateTimePickerRMfrom.Text & " - " & DateTimePickerRMto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='5'><b>No Record Found.</b></td></tr>"
        End If
        innerhtml &= "<tr><td colspan='4'><b>All Records</b></td><td align='right'><b>" & ct & "</b></td></tr>"
        innerhtml &= "</table></body></html>"
        WebBrowserR.Navigate("about:blank")
        WebBrowserR.Document.OpenNew(False)
        WebBrowserR.Document.Write(innerhtml)
        WebBrowserR.Refresh()

    End Sub

    ''' <summary>
    ''' Writes WebBrowserEJF's HTML text unchanged to the chosen file. No conversion to a
    ''' spreadsheet format happens here.
    ''' </summary>
    Private Sub ButtonEJFexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEJFexcel.Click
        Dim result As DialogResult = SaveFileDialogExcel.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            Dim file As String = SaveFileDialogExcel.FileName
            Dim write As New StreamWriter(file)

            write.Write(WebBrowserEJF.DocumentText)
            write.Close()
            log = "OP-0003 : Excel has been successfully saved as " & file
            MsgBox(log)
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Converts WebBrowserEJF's HTML to a PDF with iTextSharp's XMLWorker. It first shrinks every
    ''' "16px" to "10px" so the report's font sizes come out smaller.
    ''' </summary>
    Private Sub ButtonEJFpdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEJFpdf.Click
        Dim result As DialogResult = SaveFileDialogPdf.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            Dim document As New Document
            Dim sReader As StringReader
            ' An empty page is replaced by a minimal body, so the parser still receives markup and
            ' the PDF still gets a page.
            If String.IsNullOrEmpty(WebBrowserEJF.DocumentText) Then
                sReader = New StringReader("<html><body>&nbsp;</body></html>")
            Else
                sReader = New StringReader(WebBrowserEJF.DocumentText.Replace("16px", "10px"))
            End If
            ' FileMode.Create overwrites an existing file. PdfWriter must be bound to the document
            ' before Open. Close must run before the Using block disposes the stream, so the PDF
            ' is finished while the stream is still writable.
            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                Dim writer As PdfWriter = PdfWriter.GetInstance(document, fs)
                document.Open()
                XMLWorkerHelper.GetInstance().ParseXHtml(writer, document, sReader)
                document.Close()
            End Using
            log = "OP-0003 : PDF has been successfully saved as " & SaveFileDialogPdf.FileName
            MsgBox(log)
            logUAL()
        End If
    End Sub

    Private Sub ButtonEJFPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEJFPrint.Click
        WebBrowserEJF.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Like ButtonEJFpdf_Click but for WebBrowserJF, with the page's Action column removed before
    ''' conversion.
    ''' </summary>
    Private Sub ButtonJFpdf_Click(sender As Object, e As EventArgs) Handles ButtonJFpdf.Click
        Dim result As DialogResult = SaveFileDialogPdf.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            Dim document As New Document
            Dim sReader As StringReader
            Dim writer As PdfWriter

            If String.IsNullOrEmpty(WebBrowserJF.DocumentText) Then
                sReader = New StringReader("<html><body>&nbsp;</body></html>")
            Else
                Dim tempstring As String
                ' Each Replace removes part of the Action column: colspan 6 becomes 5, "-" cells
                ' and the Action header are dropped, and button cells are hidden with
                ' display:none. These edits only take effect if the page uses exactly these markup
                ' strings.
                tempstring = WebBrowserJF.DocumentText.Replace("16px", "10px").Replace("colspan='6'", "colspan='5'").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'").Replace("<td><b>Action</b></td>", "")
                ' Script blocks matched by this pattern are removed before parsing, so XMLWorker
                ' receives layout markup rather than script text.
                Dim rx As New Regex("<script[^>]*>(.*)</script>", RegexOptions.IgnoreCase)
                tempstring = rx.Replace(tempstring, "")
                sReader = New StringReader(tempstring)
            End If

            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                writer = PdfWriter.GetInstance(document, fs)
                document.Open()
                XMLWorkerHelper.GetInstance().ParseXHtml(writer, document, sReader)
                document.Close()
            End Using
            log = "OP-0006 : Pdf has been successfully saved a " & SaveFileDialogPdf.FileName
            MsgBox(log)
            logUAL()
        End If
    End Sub
    ''' <summary>
    ''' Same export as ButtonJFpdf_Click, reading WebBrowserMGEBF with the same Action-column edits.
    ''' </summary>
    Private Sub ButtonMgebFpdf_Click(sender As Object, e As EventArgs) Handles ButtonMgebFpdf.Click
        Dim result As DialogResult = SaveFileDialogPdf.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            Dim document As New Document
            Dim sReader As StringReader
            Dim writer As PdfWriter

            If String.IsNullOrEmpty(WebBrowserMGEBF.DocumentText) Then
                sReader = New StringReader("<html><body>&nbsp;</body></html>")
            Else
                Dim tempstring As String
                tempstring = WebBrowserMGEBF.DocumentText.Replace("16px", "10px").Replace("colspan='6'", "colspan='5'").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'").Replace("<td><b>Action</b></td>", "")
                Dim rx As New Regex("<script[^>]*>(.*)</script>", RegexOptions.IgnoreCase)
                tempstring = rx.Replace(tempstring, "")
                sReader = New StringReader(tempstring)
            End If

            Using fs As New FileStream(SaveFileDialogPdf.FileName, FileMode.Create)
                writer = PdfWriter.GetInstance(document, fs)
                document.Open()
                XMLWorkerHelper.GetInstance().ParseXHtml(writer, document, sReader)
                document.Close()
            End Using
            log = "OP-0006 : Pdf has been successfully saved a " & SaveFileDialogPdf.FileName
            MsgBox(log)
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same Action-column edits and font shrink as ButtonJFpdf_Click but keeps script
    ''' blocks, and saves the HTML text rather than a PDF.
    ''' </summary>
    Private Sub ButtonJFexcel_Click(sender As Object, e As EventArgs) Handles ButtonJFexcel.Click
        Dim result As DialogResult = SaveFileDialogExcel.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            Dim file As String = SaveFileDialogExcel.FileName
            Dim write As New StreamWriter(file)

            write.Write(WebBrowserJF.DocumentText.Replace("16px", "10px").Replace("colspan='6'", "colspan='5'").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'").Replace("<td><b>Action</b></td>", ""))
            write.Close()
            log = "OP-0006 : Excel has been successfully saved as " & file
            MsgBox(log)
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Same as ButtonJFexcel_Click, but saves WebBrowserMGEBF's page.
    ''' </summary>
    Private Sub ButtonMGEBFexcel_Click(sender As Object, e As EventArgs) Handles ButtonMgebFexcel.Click
        Dim result As DialogResult = SaveFileDialogExcel.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            Dim file As String = SaveFileDialogExcel.FileName
            Dim write As New StreamWriter(file)
            write.Write(WebBrowserMGEBF.DocumentText.Replace("16px", "10px").Replace("colspan='6'", "colspan='5'").Replace("<td>-</td>", "").Replace("<td><input type='button'", "<td style='display:none'><input type='button'").Replace("<td><b>Action</b></td>", ""))
            write.Close()
            log = "OP-0006 : Excel has been successfully saved as " & file
            MsgBox(log)
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Prints the page as displayed, through the browser's own dialog. It is not given the font
    ''' shrink or Action-column edits that the exports apply.
    ''' </summary>
    Private Sub ButtonJFPrint_Click(sender As Object, e As EventArgs) Handles ButtonJFprint.Click
        WebBrowserJF.ShowPrintDialog()
    End Sub

    Private Sub ButtonMGEBFPrint_Click(sender As Object, e As EventArgs) Handles ButtonMgebFprint.Click
        WebBrowserMGEBF.ShowPrintDialog()
    End Sub

End Class
