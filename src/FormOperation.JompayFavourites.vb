' Renders and manages two HTML views on the operation form: an encrypt-file log report and the
' current user's list of favourite bill payments, plus a button that writes a chosen text file out
' in encrypted form. Each view is built as one HTML string, written into a WebBrowser control, and
' made interactive by giving the page a new title, which raises DocumentTitleChanged and attaches
' .NET click handlers to buttons found by element id. The add, update and delete handlers act on
' records in a per-user favourites file through fw and fr, then rebuild the list. enc_special is
' set to current_special around those file calls and reset to an empty string afterwards.
Imports System.IO
Imports System.Net
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for a source file, confirms the output name, then writes the current account name and
    ''' the file's full text to the ".mzh" path and records the outcome in both logs.
    ''' </summary>
    Private Sub ButtonEJFencrypt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEJFencrypt.Click
        If OpenFileDialogEPF.ShowDialog() = DialogResult.OK Then
            ' The output name is the full path with its extension changed to ".mzh", e.g. C:\pay\jan.txt
            ' becomes C:\pay\jan.mzh. The same expression is repeated for both writes and the log
            ' text, so they all name the same file.
            If MsgBox("Confirm to save the encrypted JomPAY File as " & Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh") & "?", MsgBoxStyle.YesNo, "Generate JomPAY File") = MsgBoxResult.No Then Exit Sub
            ' enc_special stays at current_special only while the source is read and both
            ' InsertText calls run, and is cleared straight after them.
            enc_special = current_special
            ' Inside this method fr is this local StreamReader, not the form's fr used elsewhere;
            ' Encoding.Default reads the file with the system's ANSI code page.
            Dim fr As New StreamReader(OpenFileDialogEPF.FileName, System.Text.Encoding.Default)
            Dim str As String = fr.ReadToEnd
            fr.Close()
            ' Both calls target the same ".mzh" path, so the account name is inserted before the
            ' file body, and that order is kept in the output.
            fw.InsertText(Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh"), current_accountname)
            fw.InsertText(Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh"), str)
            enc_special = ""
            ' log is assigned before the parameterless logEJF and logUAL calls, so the success
            ' message is in place when they run.
            log = "OP-0010 : File has been successfully encrypted as " & Path.ChangeExtension(OpenFileDialogEPF.FileName, ".mzh")
            MsgBox(log)
            logEJF()
            logUAL()
        End If
    End Sub

    ''' <summary>
    ''' Gathers matching records from the encrypt-file log store for the picked range and the search
    ''' text, then builds the HTML report shown in WebBrowserEJF.
    ''' </summary>
    Private Sub ButtonEJFfilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEJFfilter.Click
        ' Log files may sit directly in log\ejf or in subfolders named by year; both places are
        ' searched below.
        Dim dirlog As New DirectoryInfo(root & "log\ejf")
        Dim dir() As DirectoryInfo = dirlog.GetDirectories()
        Dim fil() As FileInfo = dirlog.GetFiles()
        Dim flen As FileInfo
        Dim fdir As DirectoryInfo
        Dim related_files As New List(Of String)
        Dim related_file() As String
        Dim has_rec As Boolean = False
        Dim y_from, y_to As Long
        For Each flen In fil
            ' Only names that are numeric once ".dat" is removed are considered; Replace drops
            ' every ".dat", not just the suffix. The empty Then branch skips the rest. Picker text
            ' is passed to CLng, so it must show digits only, or the conversion throws.
            If Not IsNumeric(flen.Name.Replace(".dat", "")) Then
            ElseIf CLng(flen.Name.Replace(".dat", "")) >= CLng(DateTimePickerEJFfrom.Text) And CLng(flen.Name.Replace(".dat", "")) <= CLng(DateTimePickerEJFto.Text) Then
                related_file = fw.FilterRecords(flen.FullName, "Log Description", TextBoxEJFlog.Text)
                If related_file IsNot Nothing Then related_files.AddRange(related_file)
            End If
        Next
        ' The first four characters of each picker's text are the bounds for subfolder names, e.g.
        ' picker text starting "1234" makes 1234 the lower bound, and a folder named "1233" is
        ' skipped.
        y_from = CLng(DateTimePickerEJFfrom.Text.Substring(0, 4))
        y_to = CLng(DateTimePickerEJFto.Text.Substring(0, 4))
        For Each fdir In dir
            If Not IsNumeric(fdir.Name) Then
            ElseIf CLng(fdir.Name) >= y_from And CLng(fdir.Name) <= y_to Then
                ' Reuses fil for each year folder; files inside pass the same full-range test as
                ' the top-level files.
                fil = fdir.GetFiles()
                For Each flen In fil
                    If Not IsNumeric(flen.Name.Replace(".dat", "")) Then
                    ElseIf CLng(flen.Name.Replace(".dat", "")) >= CLng(DateTimePickerEJFfrom.Text) And CLng(flen.Name.Replace(".dat", "")) <= CLng(DateTimePickerEJFto.Text) Then
                        related_file = fw.FilterRecords(flen.FullName, "Log Description", TextBoxEJFlog.Text)
                        If related_file IsNot Nothing Then related_files.AddRange(related_file)
                    End If
                Next
            End If
        Next
        Dim i As Integer = 0
        Dim k As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim u() As String = related_files.ToArray()
        Dim dic As Dictionary(Of String, String)
        Dim check_head As Boolean = True
        ' Empty entries from FilterRecords are skipped; each other entry is handed to
        ' fr.ReadRecord to get its key/value pairs.
        For Each file In u
            If file = "" Then
            Else
                dic = fr.ReadRecord(file)
                ' A single record without Filename or Type, or with a Type other than "EJF",
                ' blanks the browser and abandons the whole report, not just that row.
                If Not ContainsDic(dic.Keys, "Filename") Or Not ContainsDic(dic.Keys, "Type") Then
                    WebBrowserEJF.Navigate("about:blank")
                    WebBrowserEJF.Document.OpenNew(False)
                    WebBrowserEJF.Document.Write("")
                    WebBrowserEJF.Refresh()
                    Exit Sub
                ElseIf dic("Type") <> "EJF" Then
                    WebBrowserEJF.Navigate("about:blank")
                    WebBrowserEJF.Document.OpenNew(False)
                    WebBrowserEJF.Document.Write("")
                    WebBrowserEJF.Refresh()
                    Exit Sub
                Else
                    ' The title bar and column headings are added once, before the first valid
                    ' row; check_head stops a repeat.
                    If check_head Then
                        k += "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Encrypt File Log : " & DateTimePickerEJFfrom.Text & " - " & DateTimePickerEJFto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
                            "<tr><td width='5%'><b>No.</b></td><td width='75%'><b>Log Description</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                        check_head = False
                    End If
                    i += 1
                    ' Only Filename and Type are checked above, so each record must also carry
                    ' "Log Description" and "Date and Time" or the lookup throws. i counts
                    ' rendered rows only, giving the "No." column 1, 2, 3.
                    k += "<tr><td>" & i & "&nbsp;</td><td>" & WebUtility.HtmlEncode(dic("Log Description")) & "&nbsp;</td><td>" & WebUtility.HtmlEncode(dic("Date and Time")) & "&nbsp;</td></tr>"
                    has_rec = True
                End If
            End If
        Next
        ' With no rendered rows the header is written here with a single "No Record Found." row
        ' instead.
        If Not has_rec Then
            k += "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Encrypt File Log : " & DateTimePickerEJFfrom.Text & " - " & DateTimePickerEJFto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
                            "<tr><td colspan='3'><b>No Record Found.</b></td></tr>"

        End If

        k += "</table></body></html>"
        ' The browser is reset to a blank page and a new document is opened before the finished
        ' HTML is written, so the previous report is replaced rather than added to.
        WebBrowserEJF.Navigate("about:blank")
        WebBrowserEJF.Document.OpenNew(False)
        WebBrowserEJF.Document.Write(k)
        WebBrowserEJF.Refresh()
    End Sub


    Private Sub ButtonJFfilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonJFfilter.Click
        LoadJFFavourite()
    End Sub
    ''' <summary>
    ''' Reads every record in the user's favourites file, keeps those that pass the filter boxes,
    ''' and writes them into WebBrowserJF as a table whose buttons are wired up later by
    ''' WebBrowserJF_DocumentTitleChanged.
    ''' </summary>
    Private Sub LoadJFFavourite()

        Dim related_files As New List(Of String)
        ' enc_special stays set through ReadFile and every ReadRecord in the loop and is cleared
        ' only after the HTML is complete.
        enc_special = current_special
        ' Each user has their own file under root\system, named "<username>_jfavourite.crt".
        related_files.AddRange(fr.ReadFile(root & "system\" & current_username & "_jfavourite.crt"))

        Dim has_rec As Boolean
        Dim i As Integer = 0
        Dim k As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim u() As String = related_files.ToArray()
        Dim dic As Dictionary(Of String, String)
        Dim check_head As Boolean = True
        Dim check_op As Boolean = True
        ' sorting counts every entry, including empty and filtered-out ones, and feeds the
        ' checkbox ids; i counts only shown rows and feeds the row number and button ids.
        Dim sorting As Integer = 0
        For Each file In u
            sorting += 1
            If file = "" Then
            Else
                dic = fr.ReadRecord(file)
                ' A record missing either of these two keys blanks the page and stops the whole
                ' render.
                If Not ContainsDic(dic.Keys, "TextBoxJFrrn") Or Not ContainsDic(dic.Keys, "TextBoxJFbc") Then

                    WebBrowserJF.Navigate("about:blank")
                    WebBrowserJF.Document.OpenNew(False)
                    WebBrowserJF.Document.Write("")
                    WebBrowserJF.Refresh()

                    Exit Sub
                Else
                    If check_head Then
                        ' With "CheckBoxJFae" in current_permission the table gains a select-all
                        ' checkbox column and the add, delete and bulk buttons; c_all copies the
                        ' select-all state to every element with id "checkbox1" up to
                        ' "checkbox9999" that exists.
                        If current_permission.Contains("CheckBoxJFae") Then
                            k += "<script>" &
                                "function c_all() {" &
                                "   for(var i = 1; i < 10000; i++) {" &
                                "       if(document.getElementById('checkbox'+i)) {" &
                                "           document.getElementById('checkbox'+i).checked=document.getElementById('checkboxselectall').checked;" &
                                "       }" &
                                "   }" &
                                "}" &
                                "</script>" &
                                "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='6'><b>Manage Favourite</b></td></tr><tr><td style='background-color:#99aaff;color:#fff' colspan='6'>" &
                                "<input type='button' id='addjfavourite' value='Add Favourite' style='background-color:#003388;color:#fff' /> " &
                                "<input type='button' id='deletejfavourite' value='Delete Favourite' style='background-color:#003388;color:#fff' />" &
                                " &nbsp; <input type='button' id='addfavouriteinbulk' value='Add Favourite In Bulk' style='background-color:#002266;color:#fff' />" &
                                "</td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
                                "<tr><td><input type='checkbox' id='checkboxselectall' onclick='c_all()' /></td><td><b>No.</b></td><td><b>Biller Code (*)</b></td><td><b>Biller Code Name</b></td><td><b>Amount</b></td><td><b>Ref-1(*)</b></td><td><b>Ref-2</b></td><td><b>Action</b></td></tr>"
                        Else
                            k += "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='6'><b>Manage Favourite</b></td></tr></table><div>&nbsp;</div><table width='100%' " &
                                 "border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td><b>No.</b></td><td><b>Biller Code (*)</b></td><td><b>Biller Code Name</b></td><td><b>Amount</b></td><td><b>Ref-1(*)</b></td><td><b>Ref-2</b></td><td><b>Action</b></td></tr>"
                        End If
                        check_head = False
                    End If
                    ' Records without a "TextBoxJFbn" key are left out with no message. Each
                    ' non-empty filter box must match as a case-insensitive substring of its
                    ' field, and a single failed match hides the row.
                    If ContainsDic(dic.Keys, "TextBoxJFbn") Then
                        check_op = True
                        If Not String.IsNullOrEmpty(TextBoxJFbn.Text.Trim()) Then If dic("TextBoxJFbn").ToUpper.Contains(TextBoxJFbn.Text.Trim().ToUpper) = False Then check_op = False
                        If Not String.IsNullOrEmpty(TextBoxJFbc.Text.Trim()) Then If dic("TextBoxJFbc").ToUpper.Contains(TextBoxJFbc.Text.Trim().ToUpper) = False Then check_op = False
                        ' The stored value has apostrophes turned into &#39; before comparing, so
                        ' the filter text is matched against that form.
                        If Not String.IsNullOrEmpty(TextBoxJFrrn.Text.Trim()) Then If dic("TextBoxJFrrn").Replace("'", "&#39;").ToUpper.Contains(TextBoxJFrrn.Text.Trim().Replace("'", "&#39;").ToUpper) = False Then check_op = False
                        If Not String.IsNullOrEmpty(TextBoxJFarn.Text.Trim()) Then If dic("TextBoxJFarn").Replace("'", "&#39;").ToUpper.Contains(TextBoxJFarn.Text.Trim().Replace("'", "&#39;").ToUpper) = False Then check_op = False
                        If check_op Then
                            i += 1
                            ' Missing name and second-reference values become empty strings so the
                            ' wrapping below can take their length.
                            If dic("TextBoxJFbn") Is Nothing Then dic("TextBoxJFbn") = ""
                            If dic("TextBoxJFarn") Is Nothing Then dic("TextBoxJFarn") = ""
                            ' Each of the three fields is cut into 20-character pieces, each piece
                            ' encoded on its own and joined with "<br />"; e.g. a 45-character
                            ' value gives pieces of 20, 20 and 5 with two breaks. Encoding each
                            ' piece lets the break tags stay raw and keeps an entity from being
                            ' split across pieces.
                            Dim txt As String = ""
                            txt = dic("TextBoxJFbn")
                            dic("TextBoxJFbn") = ""
                            While txt.Length > 20
                                dic("TextBoxJFbn") += WebUtility.HtmlEncode(txt.Substring(0, 20)) & "<br />"
                                txt = txt.Substring(20)
                            End While
                            ' The wrapped result is written back into dic, so these three fields
                            ' are output as-is below, while biller code and amount are encoded at
                            ' output.
                            dic("TextBoxJFbn") += WebUtility.HtmlEncode(txt)

                            txt = dic("TextBoxJFrrn")
                            dic("TextBoxJFrrn") = ""
                            While txt.Length > 20
                                dic("TextBoxJFrrn") += WebUtility.HtmlEncode(txt.Substring(0, 20)) & "<br />"
                                txt = txt.Substring(20)
                            End While
                            dic("TextBoxJFrrn") += WebUtility.HtmlEncode(txt)

                            txt = dic("TextBoxJFarn")
                            dic("TextBoxJFarn") = ""
                            While txt.Length > 20
                                dic("TextBoxJFarn") += WebUtility.HtmlEncode(txt.Substring(0, 20)) & "<br />"
                                txt = txt.Substring(20)
                            End While
                            dic("TextBoxJFarn") += WebUtility.HtmlEncode(txt)
                            ' Checkbox ids use sorting and hold the record id as value; each
                            ' button's id uses i, while its name carries the record id that the
                            ' click handlers later read back.
                            If current_permission.Contains("CheckBoxJFae") Then
                                k += "<tr>" &
                                     "<td><input type='checkbox' id='checkbox" & sorting & "' value='" & WebUtility.HtmlEncode(dic("id")) & "' /></td>" &
                                     "<td>" & i & "</td>" &
                                     "<td style='word-wrap: break-word;'>" & WebUtility.HtmlEncode(dic("TextBoxJFbc")) & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFbn") & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & WebUtility.HtmlEncode(dic("TextBoxJFamount")) & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFrrn") & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFarn") & "&nbsp;</td>" &
                                     "<td>" &
                                     "<input type='button' name='updatejfavourite" & WebUtility.HtmlEncode(dic("id")) & "' id='updatejfavourite" & i & "' value='Update Favourite' style='background-color:#003388;color:#fff' /> " &
                                     "<input type='button' name='deletejfavourite" & WebUtility.HtmlEncode(dic("id")) & "' id='deletejfavourite" & i & "' value='Delete' style='background-color:#883300;color:#fff' /></td></tr>"
                            Else
                                k += "<tr>" &
                                     "<td>" & i & "</td>" &
                                     "<td style='word-wrap: break-word;'>" & WebUtility.HtmlEncode(dic("TextBoxJFbc")) & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFbn") & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & WebUtility.HtmlEncode(dic("TextBoxJFamount")) & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFrrn") & "&nbsp;</td>" &
                                     "<td style='word-wrap: break-word;'>" & dic("TextBoxJFarn") & "&nbsp;</td>" &
                                     "<td>-</td></tr>"
                            End If
                            ' Set only for shown rows, so a file whose records are all filtered
                            ' out still counts as empty.
                            has_rec = True
                        End If
                    End If
                End If
            End If
        Next
        ' k is replaced, not extended, so any header already built is dropped; the empty view
        ' keeps the add and bulk buttons for permitted users but has no delete-selected button.
        If Not has_rec Then
            If current_permission.Contains("CheckBoxJFae") Then
                k = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>" &
                "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr>" &
                "<tr><td style='background-color:#99aaff;color:#fff' colspan='3'>" &
                "<input type='button' id='addjfavourite' value='Add Favourite' style='background-color:#003388;color:#fff' />" &
                " &nbsp; <input type='button' id='addfavouriteinbulk' value='Add Favourite In Bulk' style='background-color:#002266;color:#fff' />" &
                "</td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
               "<tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            Else
                k = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>" &
                "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>Manage Favourite</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>" &
               "<tr><td colspan='3'><b>No Record Found.</b></td></tr>"
            End If
        End If


        k += "</table></body></html>"
        enc_special = ""
        WebBrowserJF.Navigate("about:blank")
        WebBrowserJF.Document.OpenNew(False)
        WebBrowserJF.Document.Write(k)
        ' Setting the title to the current tick count changes it on each render, which raises
        ' DocumentTitleChanged and wires the buttons; it must come after Write so the elements
        ' exist.
        WebBrowserJF.Document.Title = DateTime.Now.Ticks
        WebBrowserJF.Refresh()
    End Sub
    Private Sub WebBrowserJF_DocumentTitleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles WebBrowserJF.DocumentTitleChanged
        ' Attaches .NET handlers to the HTML buttons written by LoadJFFavourite, found by element
        ' id.
        If WebBrowserJF.Document.GetElementById("addjfavourite") IsNot Nothing Then AddHandler WebBrowserJF.Document.GetElementById("addjfavourite").Click, AddressOf Me.AddJFavourite
        ' Per-row buttons are found by their numeric suffix, so only rows numbered 1 to 1000
        ' receive update and delete handlers.
        For i As Integer = 1 To 1000
            If WebBrowserJF.Document.GetElementById("updatejfavourite" & i) IsNot Nothing Then AddHandler WebBrowserJF.Document.GetElementById("updatejfavourite" & i).Click, AddressOf Me.updateJFavourite
            If WebBrowserJF.Document.GetElementById("deletejfavourite" & i) IsNot Nothing Then AddHandler WebBrowserJF.Document.GetElementById("deletejfavourite" & i).Click, AddressOf Me.DeleteJFavourite
        Next
        If WebBrowserJF.Document.GetElementById("deletejfavourite") IsNot Nothing Then AddHandler WebBrowserJF.Document.GetElementById("deletejfavourite").Click, AddressOf Me.DeleteJFavourites
        ' The bulk handler is a lambda that ignores the event arguments and only calls
        ' BulkJFavourites.
        If WebBrowserJF.Document.GetElementById("addfavouriteinbulk") IsNot Nothing Then AddHandler WebBrowserJF.Document.GetElementById("addfavouriteinbulk").Click, Sub() Me.BulkJFavourites()
    End Sub
    ''' <summary>
    ''' Same wiring for the WebBrowserMGEBF page, using that page's update, delete and bulk ids; no
    ''' add button is wired here.
    ''' </summary>
    Private Sub WebBrowserMGEBF_DocumentTitleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles WebBrowserMGEBF.DocumentTitleChanged
        For i As Integer = 1 To 1000
            If WebBrowserMGEBF.Document.GetElementById("updatemgebfavourite" & i) IsNot Nothing Then AddHandler WebBrowserMGEBF.Document.GetElementById("updatemgebfavourite" & i).Click, AddressOf Me.updateMgebFavourite
            If WebBrowserMGEBF.Document.GetElementById("deletemgebfavourite" & i) IsNot Nothing Then AddHandler WebBrowserMGEBF.Document.GetElementById("deletemgebfavourite" & i).Click, AddressOf Me.DeleteMgebFavourite
        Next
        If WebBrowserMGEBF.Document.GetElementById("deletemgebfavourite") IsNot Nothing Then AddHandler WebBrowserMGEBF.Document.GetElementById("deletemgebfavourite").Click, AddressOf Me.DeleteMgebFavourites
        If WebBrowserMGEBF.Document.GetElementById("addmgebfavouriteinbulk") IsNot Nothing Then AddHandler WebBrowserMGEBF.Document.GetElementById("addmgebfavouriteinbulk").Click, Sub() Me.BulkMgebFavourites()
    End Sub
    ''' <summary>
    ''' Resets FormJFavourite through init and blanks its five text boxes so a dialog never shows
    ''' values left from an earlier record.
    ''' </summary>
    Public Sub CleanJFavouriteForm()
        FormJFavourite.init()
        FormJFavourite.TextBoxJFbn.Text = ""
        FormJFavourite.TextBoxJFbc.Text = ""
        FormJFavourite.TextBoxJFamount.Text = ""
        FormJFavourite.TextBoxJFarn.Text = ""
        FormJFavourite.TextBoxJFrrn.Text = ""
    End Sub
    ''' <summary>
    ''' After the modal add dialog closes, both the HTML list and the grid are rebuilt so a new
    ''' favourite appears straight away.
    ''' </summary>
    Private Sub AddJFavourite(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        CleanJFavouriteForm()
        FormJFavourite.Text = "Add Favourite"
        FormJFavourite.ShowDialog()
        Application.DoEvents()
        LoadJFFavourite()
        LoadGridJFavourite()
        Application.DoEvents()
    End Sub
    Private Sub DeleteJFavourite(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        Dim h As HtmlElement = DirectCast(sender, HtmlElement)
        enc_special = current_special
        Dim whole_file As String = root & "system\" & current_username & "_jfavourite.crt"
        ' The record id is the button's name with the "deletejfavourite" prefix removed;
        ' SeekRecord turns it into the value that ReadRecord and DeleteRecord take.
        Dim filename As String = fw.SeekRecord(whole_file, "id", h.Name.Replace("deletejfavourite", ""))
        Dim dic As Dictionary(Of String, String) = fr.ReadRecord(filename)
        Try

            ' The dictionary lookups sit inside Try, so a record without these keys ends in the
            ' "record not found" message and a user-activity log entry rather than an unhandled
            ' error.
            If MsgBox("Are you sure to remove " & dic("TextBoxJFbc") & " - " & dic("TextBoxJFbn"), MsgBoxStyle.YesNo, "Remove Favourite") = MsgBoxResult.Yes Then
                ' The record is looked up again after confirmation and that result is what
                ' DeleteRecord removes.
                Dim rid As String = fw.SeekRecord(whole_file, "id", h.Name.Replace("deletejfavourite", ""))
                fw.DeleteRecord(whole_file, rid)
                MsgBox("Favourite successfully deleted.")
            End If
        Catch ex As Exception
            log = "OP-0000 : Favourite deleted, record not found."
            MsgBox(log)
            logUAL()
        End Try
        ' Cleared before the reload, which sets enc_special again while it reads the file.
        enc_special = ""
        LoadJFFavourite()
        LoadGridJFavourite()
    End Sub
    ''' <summary>
    ''' Deletes every ticked favourite after a single confirmation, then reloads the list once.
    ''' </summary>
    Private Sub DeleteJFavourites(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        Dim h As HtmlElement = DirectCast(sender, HtmlElement)
        Dim tobedel As Boolean = False
        ' First pass only checks whether any checkbox is ticked, stopping at the first one, so the
        ' user is warned before being asked to confirm.
        For i As Integer = 1 To 10000
            If WebBrowserJF.Document.GetElementById("checkbox" & i) IsNot Nothing Then
                ' GetAttribute returns a string, which Visual Basic converts to Boolean for this
                ' test.
                If WebBrowserJF.Document.GetElementById("checkbox" & i).GetAttribute("checked") Then
                    tobedel = True
                    Exit For
                End If
            End If
        Next
        If Not tobedel Then
            MsgBox("Please select a record to remove.")
        Else
            enc_special = current_special
            If MsgBox("Are you sure to remove selected record(s)?", MsgBoxStyle.YesNo, "Remove Favourite") = MsgBoxResult.No Then
                enc_special = ""
                Exit Sub
            Else
                Dim whole_file As String = root & "system\" & current_username & "_jfavourite.crt"
                Dim filename As String = ""
                ' Second pass deletes each ticked row; a failure on one record shows its message
                ' and the loop carries on with the next.
                For i As Integer = 1 To 10000
                    If WebBrowserJF.Document.GetElementById("checkbox" & i) IsNot Nothing Then
                        If WebBrowserJF.Document.GetElementById("checkbox" & i).GetAttribute("checked") Then
                            ' The checkbox value holds the record id written into the page by
                            ' LoadJFFavourite.
                            filename = fw.SeekRecord(whole_file, "id", WebBrowserJF.Document.GetElementById("checkbox" & i).GetAttribute("value"))
                            Dim dic As Dictionary(Of String, String) = fr.ReadRecord(filename)
                            Try

                                Dim rid As String = fw.SeekRecord(whole_file, "id", WebBrowserJF.Document.GetElementById("checkbox" & i).GetAttribute("value"))
                                fw.DeleteRecord(whole_file, rid)
                            Catch ex As Exception
                                log = "OP-0000 : Favourite deleted, record not found."
                                MsgBox(log)
                                logUAL()
                            End Try
                        End If
                    End If
                Next
                ' Reset before the closing message and reload; on the "No" path above it is reset
                ' before Exit Sub.
                enc_special = ""
                MsgBox("Favourites successfully deleted.")
                LoadJFFavourite()
                LoadGridJFavourite()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills FormJFavourite from the chosen record and shows it for editing; any error in loading
    ''' skips the dialog without a message, but the list is still reloaded.
    ''' </summary>
    Private Sub updateJFavourite(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        Try
            CleanJFavouriteForm()
            Dim h As HtmlElement = DirectCast(sender, HtmlElement)
            enc_special = current_special
            Dim filename As String = fw.SeekRecord(root & "system\" & current_username & "_jfavourite.crt", "id", h.Name.Replace("updatejfavourite", ""))
            Dim dic As Dictionary(Of String, String) = fr.ReadRecord(filename)
            ' oid holds the id of the record being edited on the dialog.
            FormJFavourite.oid = dic("id")
            FormJFavourite.TextBoxJFbn.Text = dic("TextBoxJFbn")
            FormJFavourite.TextBoxJFbc.Text = dic("TextBoxJFbc")
            FormJFavourite.TextBoxJFamount.Text = dic("TextBoxJFamount")
            FormJFavourite.TextBoxJFarn.Text = dic("TextBoxJFarn")
            FormJFavourite.TextBoxJFrrn.Text = dic("TextBoxJFrrn")
            enc_special = ""
            ' The dialog title shows the record id taken from the button name.
            FormJFavourite.Text = "Edit Favourite - " & h.Name.Replace("updatejfavourite", "")
            FormJFavourite.ShowDialog()
            Application.DoEvents()
        Catch ex As Exception

        End Try
        ' Rebuilt after the dialog closes so edits show in both the HTML list and the grid.
        LoadJFFavourite()
        LoadGridJFavourite()
        Application.DoEvents()

    End Sub
End Class
