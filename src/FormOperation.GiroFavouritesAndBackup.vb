' Backs the operation form's favourites, backup/restore and report handlers. Checked payment-grid
' rows are validated, with faulty cells turned yellow and each kind of error reported once. Valid
' rows are then written through fw as key/value records into a per-user favourites file, keyed by
' trimmed name, account and bank id joined together. A chosen favourite is read back through fr
' into the form fields and the current grid row. Restore extracts a password-protected zip of
' root. The backup-log filter fills WebBrowserBR, whose DocumentText the Excel, PDF and print
' handlers output. The form-wide log string is set before each logUAL or logBR call.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.tool.xml
Imports Ionic.Zip
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    Private Sub DateTimePickerUALto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerUALto.ValueChanged
        ' Ticks compares the full date and time. An earlier "to" value snaps to "from", which
        ' raises ValueChanged again, but the condition is then false, so it does not loop.
        If DateTimePickerUALto.Value.Ticks < DateTimePickerUALfrom.Value.Ticks Then DateTimePickerUALto.Value = DateTimePickerUALfrom.Value
    End Sub

    ''' <summary>
    ''' Works in three passes over the grid: find any checked row, validate every checked row, then
    ''' save. Rows that are not checked are ignored throughout, and nothing is written unless every
    ''' validation passes.
    ''' </summary>
    Private Sub ButtonPDMaddfavourite_Click(sender As Object, e As EventArgs) Handles ButtonPDMaddfavourite.Click
        Dim flag As Boolean = False
        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If row.IsNewRow Then Continue For
            ' A never-ticked cell holds Nothing, which VB compares as 0, so it counts as
            ' unchecked.
            If row.Cells("checkbox").Value = 1 Then
                flag = True
                Exit For
            End If
        Next
        If Not flag Then
            log = "OP-0020 : No record is selected."
            logUAL()
            MsgBox(log)
            Exit Sub
        End If
        If MsgBox("Confirm to save selected record(s) to your Favourite?", MsgBoxStyle.YesNo, "Add to Favourite") = MsgBoxResult.No Then Exit Sub
        Dim msg As String = ""
        Dim flag_error1 As Boolean = False
        Dim flag_error2 As Boolean = False
        Dim flag_error3 As Boolean = False
        Dim flag_error4 As Boolean = False
        Dim flag_error5 As Boolean = False
        Dim flag_error6 As Boolean = False
        Dim flag_error7 As Boolean = False
        Dim flag_error8 As Boolean = False
        ' A count of 1 is treated as a blank form. The message is only queued here, and it stops
        ' the save at the msg check further down.
        If DataGridViewPDM.Rows.Count = 1 Then
            log = "OP-0020 : Blank form."
            logUAL()
            msg = msg & vbNewLine & log
        End If

        Dim list_error9 As List(Of String) = New List(Of String)
        Dim flag_error9 As Boolean = False
        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If row.IsNewRow Then Continue For
            If row.Cells("checkbox").Value = 0 Then Continue For

            ' Resets highlights left by an earlier attempt. It also turns DBNull into "" so the
            ' Trim and ToString calls below, and the later save, see text.
            For Each c In row.Cells
                c.Style.BackColor = Color.White
                If c.Value Is DBNull.Value Then c.Value = ""
            Next

            If String.IsNullOrEmpty(Trim(row.Cells("bn").Value)) Then
                If Not flag_error1 Then
                    log = "OP-0021 : Invalid Beneficiary Name."
                    logUAL()
                    flag_error1 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("bn").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("ba").Value)) Then
                If Not flag_error2 Then
                    log = "OP-0022 : Invalid Beneficiary Account."
                    logUAL()
                    flag_error2 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("ba").Style.BackColor = Color.Yellow
            End If

            ' Or evaluates both sides, so empty text and non-numeric text are flagged alike.
            If String.IsNullOrEmpty(Trim(row.Cells("amount").Value)) Or Not IsNumeric(row.Cells("amount").Value) Then
                If Not flag_error3 Then
                    log = "OP-0023 : Invalid Amount."
                    logUAL()
                    flag_error3 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("amount").Style.BackColor = Color.Yellow
            End If

            ' Catches amounts that parse but are zero or negative, for example "-5" gives CDbl -5.
            ' It shares flag_error3, so "Invalid Amount" appears once per attempt whatever the
            ' cause.
            If IsNumeric(row.Cells("amount").Value) Then
                If CDbl(row.Cells("amount").Value) <= 0 Then
                    If Not flag_error3 Then
                        log = "OP-0023 : Invalid Amount."
                        logUAL()
                        flag_error3 = True
                        msg = msg & vbNewLine & log
                    End If
                    row.Cells("amount").Style.BackColor = Color.Yellow
                End If
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("rbi").Value)) Then
                If Not flag_error4 Then
                    log = "OP-0024 : Invalid Receiving Bank ID."
                    logUAL()
                    flag_error4 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("rbi").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("pd").Value)) Then
                If Not flag_error5 Then
                    log = "OP-0025 : Invalid Recipient Other Payment Details."
                    logUAL()
                    flag_error5 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("pd").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("rr").Value)) Then
                If Not flag_error6 Then
                    log = "OP-0026 : Invalid Recipient Reference."
                    logUAL()
                    flag_error6 = True
                    msg = msg & vbNewLine & log
                End If
                row.Cells("rr").Style.BackColor = Color.Yellow
            End If

            ' Hyphens are stripped and written back into the cell, so "801231-05-1212" becomes the
            ' 12-digit form, passes, and is saved without hyphens. An empty cell skips the check.
            If Not String.IsNullOrEmpty(row.Cells("nic").Value) Then
                row.Cells("nic").Value = row.Cells("nic").Value.ToString().Replace("-", "")
                If row.Cells("nic").Value.ToString().Length <> 12 Then
                    If Not flag_error7 Then
                        log = "OP-0027 : Invalid New IC length (Correct Format should be 801231051212)."
                        logUAL()
                        flag_error7 = True
                        msg = msg & vbNewLine & log
                    End If
                    row.Cells("nic").Style.BackColor = Color.Yellow
                End If
            End If

            ' Only a minimum of 7 characters is enforced, with no upper limit. An empty value is
            ' allowed.
            If Not String.IsNullOrEmpty(row.Cells("oic").Value) Then
                If row.Cells("oic").Value.ToString().Length < 7 Then
                    If Not flag_error8 Then
                        log = "OP-0028 : Invalid Old IC length."
                        logUAL()
                        flag_error8 = True
                        msg = msg & vbNewLine & log
                    End If
                    row.Cells("oic").Style.BackColor = Color.Yellow
                End If
            End If

            ' Detects duplicates among the checked rows only. The first occurrence is kept and
            ' later ones are painted yellow across the whole row. The parts are joined without a
            ' separator, so name "AB" with account "C" gives the same key as name "A" with account
            ' "BC". Any exception, such as a Nothing cell value, is swallowed and that row is
            ' simply not compared.
            Try
                If list_error9.Contains(row.Cells("bn").Value.ToString().Trim() & row.Cells("ba").Value.ToString().Trim() & row.Cells("rbi").Value.ToString().Trim()) Then
                    flag_error9 = True
                    For Each c In row.Cells
                        c.Style.BackColor = Color.Yellow
                    Next
                Else
                    list_error9.Add(row.Cells("bn").Value.ToString().Trim() & row.Cells("ba").Value.ToString().Trim() & row.Cells("rbi").Value.ToString().Trim())
                End If
            Catch ex As Exception

            End Try

        Next
        If flag_error9 Then
            log = "OP-0030 : Duplicate Favourite Account."
            logUAL()
            msg = msg & vbNewLine & log
        End If
        ' Any collected message aborts before the file is touched, including the blank-form note.
        If Not String.IsNullOrEmpty(msg) Then
            MsgBox(msg)
            Exit Sub
        End If

        ' One favourites file per user under root\system. Its existence is checked again in each
        ' loop because the first insert creates it.
        Dim filepath As String = root & "system\" & current_username & "_favourite.crt"
        Dim Record_dict As New Dictionary(Of String, String)
        Dim existkey As String = ""
        Dim flag7 As Boolean = False
        ' enc_special holds current_special only while the records below are written. It is reset
        ' to "" once the loops finish.
        enc_special = current_special

        ' The user is asked at most once, at the first checked row whose key already exists in the
        ' file. Yes sets flag7 so every existing match is updated. No leaves it False, so existing
        ' keys are skipped and only new keys are inserted. No prompt appears when the file does
        ' not exist yet.
        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If row.IsNewRow Then Continue For
            If row.Cells("checkbox").Value = 0 Then Continue For
            If File.Exists(filepath) Then
                existkey = fw.SeekRecord(filepath, "id", row.Cells("bn").Value.ToString().Trim() & row.Cells("ba").Value.ToString().Trim() & row.Cells("rbi").Value.ToString().Trim())
                If String.IsNullOrEmpty(existkey) Then
                    Continue For
                End If

                If MsgBox("Duplicate record(s) found, would you like to update all?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit For
                End If
                flag7 = True
                Exit For
            End If
        Next

        For Each row As DataGridViewRow In DataGridViewPDM.Rows
            If row.IsNewRow Then Continue For
            If row.Cells("checkbox").Value = 0 Then Continue For
            Record_dict.Clear()
            ' The id is the same concatenated key used in the duplicate check. The other keys are
            ' the names ComboBoxPDMFavourite_SelectedIndexChanged reads back, so renaming one
            ' breaks loading favourites.
            Record_dict.Add("id", row.Cells("bn").Value.ToString().Trim() & row.Cells("ba").Value.ToString().Trim() & row.Cells("rbi").Value.ToString().Trim())
            Record_dict.Add("TextBoxMFbn", row.Cells("bn").Value.ToString().Trim())
            Record_dict.Add("TextBoxMFba", row.Cells("ba").Value.ToString().Trim())
            Record_dict.Add("TextBoxMFamount", row.Cells("amount").Value.ToString().Trim())
            Record_dict.Add("ComboBoxMFrbi", row.Cells("rbi").Value.ToString().Trim())
            Record_dict.Add("TextBoxMFpd", row.Cells("pd").Value.ToString().Trim())
            Record_dict.Add("TextBoxMFrr", row.Cells("rr").Value.ToString().Trim())
            ' Only Nothing is tested here because DBNull was already replaced with "" during
            ' validation.
            If row.Cells("nic").Value Is Nothing Then
                Record_dict.Add("TextBoxMFnic", "")
            Else
                Record_dict.Add("TextBoxMFnic", row.Cells("nic").Value.ToString().Trim())
            End If
            If row.Cells("oic").Value Is Nothing Then
                Record_dict.Add("TextBoxMFoic", "")
            Else
                Record_dict.Add("TextBoxMFoic", row.Cells("oic").Value.ToString().Trim())
            End If
            If row.Cells("brn").Value Is Nothing Then
                Record_dict.Add("TextBoxMFbrn", "")
            Else
                Record_dict.Add("TextBoxMFbrn", row.Cells("brn").Value.ToString().Trim())
            End If
            If row.Cells("pn").Value Is Nothing Then
                Record_dict.Add("TextBoxMFpn", "")
            Else
                Record_dict.Add("TextBoxMFpn", row.Cells("pn").Value.ToString().Trim())
            End If

            ' Each row is looked up again rather than reusing the first pass. Rows inserted
            ' earlier in this loop now exist, so a later row with the same key would take the
            ' update branch.
            If File.Exists(filepath) Then
                existkey = fw.SeekRecord(filepath, "id", row.Cells("bn").Value.ToString().Trim() & row.Cells("ba").Value.ToString().Trim() & row.Cells("rbi").Value.ToString().Trim())
                If String.IsNullOrEmpty(existkey) Then
                    fw.InsertRecord(filepath, Record_dict)
                Else
                    If flag7 Then fw.UpdateRecord(filepath, existkey, Record_dict)
                End If
            Else
                fw.InsertRecord(filepath, Record_dict)
            End If

        Next

        enc_special = ""
        log = "OP-0034 : All the non-duplicated lines added as favourite."
        MsgBox(log)
        logUAL()
        ' Refreshes the favourites grid after enc_special has been cleared.
        LoadGridFavourite()
    End Sub
    Private Sub ButtonMFfilter_Click(sender As Object, e As EventArgs) Handles ButtonMFfilter.Click
        LoadMFFavourite()
    End Sub
    Private Sub TextBoxPDMtitle_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPDMtitle.TextChanged
        ' Every keystroke in the title saves the file.
        PDMsavefile()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        LoadASRole()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        LoadASUser()
    End Sub


    Private Sub ComboBoxPDMFavourite_MouseEnter(sender As Object, e As EventArgs) Handles ComboBoxPDMFavourite.MouseEnter
        _ToolTip.Show("Retrieve details from Favourites", ComboBoxPDMFavourite)
    End Sub

    Private Sub ComboBoxPDMFavourite_MouseLeave(sender As Object, e As EventArgs) Handles ComboBoxPDMFavourite.MouseLeave
        _ToolTip.Hide(ComboBoxPDMFavourite)
    End Sub


    ''' <summary>
    ''' Fills the selected cell's row and the detail fields from a favourite. The special "blank"
    ''' item instead deletes that row.
    ''' </summary>
    Private Sub ComboBoxPDMFavourite_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPDMFavourite.SelectedIndexChanged
        Try
            Dim x As Integer = 0
            Dim y As Integer = 0
            ' With no selected cell, SelectedCells(0) throws. The catch selects the first cell and
            ' y stays 0, so row 0 becomes the target.
            Try
                x = DataGridViewPDM.SelectedCells(0).ColumnIndex
                y = DataGridViewPDM.SelectedCells(0).RowIndex
            Catch ex As Exception
                DataGridViewPDM.Rows(0).Cells(0).Selected = True
            End Try

            If ComboBoxPDMFavourite.SelectedItem Is Nothing Then Exit Sub
            If Me.ComboBoxPDMFavourite.SelectedItem.ToString = "blank" Then
                ' Clearing the selection raises this handler again with SelectedItem Nothing,
                ' which returns at the check above. The combo therefore resets without recursion.
                ComboBoxPDMFavourite.SelectedItem = Nothing

                ' The uncommitted new row cannot be removed, so in that case only the form is
                ' refreshed from the grid.
                If Not DataGridViewPDM.Rows(y).IsNewRow Then
                    DataGridViewPDM.Rows.RemoveAt(y)
                    PDMsavefile()
                    PDMgrid2form()
                Else
                    PDMgrid2form()
                End If
                Exit Sub
            End If

            ' options_favourite maps the displayed item to the record file read by fr.ReadRecord.
            ' A missing item or record key throws and is shown by the outer Catch.
            Dim datafile = options_favourite(ComboBoxPDMFavourite.SelectedItem.ToString())
            Dim Record_dict As Dictionary(Of String, String) = fr.ReadRecord(datafile)
            TextBoxPDMbn.Text = Record_dict("TextBoxMFbn")
            TextBoxPDMba.Text = Record_dict("TextBoxMFba")
            TextBoxPDMamount.Text = Record_dict("TextBoxMFamount")
            ComboBoxPDMrbi.Text = Record_dict("ComboBoxMFrbi")
            TextBoxPDMpd.Text = Record_dict("TextBoxMFpd")
            TextBoxPDMrr.Text = Record_dict("TextBoxMFrr")
            TextBoxPDMnic.Text = Record_dict("TextBoxMFnic")
            TextBoxPDMoic.Text = Record_dict("TextBoxMFoic")
            TextBoxPDMbrn.Text = Record_dict("TextBoxMFbrn")
            TextBoxPDMpn.Text = Record_dict("TextBoxMFpn")

            DataGridViewPDM.Rows(y).Cells("bn").Value = Record_dict("TextBoxMFbn")
            DataGridViewPDM.Rows(y).Cells("bn").Selected = True
            DataGridViewPDM.Rows(y).Cells("ba").Value = Record_dict("TextBoxMFba")
            DataGridViewPDM.Rows(y).Cells("amount").Value = Record_dict("TextBoxMFamount")
            DataGridViewPDM.Rows(y).Cells("rbi").Value = Record_dict("ComboBoxMFrbi")
            DataGridViewPDM.Rows(y).Cells("pd").Value = Record_dict("TextBoxMFpd")
            DataGridViewPDM.Rows(y).Cells("rr").Value = Record_dict("TextBoxMFrr")
            DataGridViewPDM.Rows(y).Cells("nic").Value = Record_dict("TextBoxMFnic")
            DataGridViewPDM.Rows(y).Cells("oic").Value = Record_dict("TextBoxMFoic")
            DataGridViewPDM.Rows(y).Cells("brn").Value = Record_dict("TextBoxMFbrn")
            DataGridViewPDM.Rows(y).Cells("pn").Value = Record_dict("TextBoxMFpn")
            ' Saves once after the form fields and grid cells are both filled.
            PDMsavefile()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub TimerPid_Tick(sender As Object, e As EventArgs) Handles TimerPid.Tick
        ' Does nothing until a user is logged in. After that, checkPid and writePid run on every
        ' tick.
        If String.IsNullOrEmpty(current_username) Then Exit Sub
        checkPid()
        writePid()
        If Not FormSession.Visible Then
            ' Both times are compared as yyyyMMddHHmm numbers, so the check works at minute
            ' resolution. A login at 09:15 switches to FormSession at the first tick at or after
            ' 10:15. The check is skipped while FormSession is already visible.
            If CLng(Now.ToString("yyyyMMddHHmm")) >= CLng(current_logintime.AddMinutes(60).ToString("yyyyMMddHHmm")) Then
                Me.Hide()
                FormSession.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Extracts the chosen archive over root after a file choice and a Yes confirmation. Extraction
    ''' is entry by entry, so entries written before an error stay in place.
    ''' </summary>
    Private Sub ButtonBRrestore_Click(sender As Object, e As EventArgs) Handles ButtonBRrestore.Click
        If OpenFileDialogBR.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If MsgBox("This operation will overwrite all data, are you sure to continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Dim backupfile As String = OpenFileDialogBR.FileName
            Dim path As String = root
            Using zip As ZipFile = ZipFile.Read(backupfile)
                ' The password depends on the chosen file name. Names containing
                ' backup_ralmelix_UPGRADE use zippassword. Every other archive uses the current
                ' debit account, the same password ButtonBRbackup_Click sets.
                If backupfile.Contains("backup_ralmelix_UPGRADE") Then
                    zip.Password = zippassword
                Else
                    zip.Password = current_debitaccount
                End If
                Dim entry As ZipEntry
                For Each entry In zip
                    ' Contains matches anywhere in the name, so "notes.xml.bak" is skipped as
                    ' well. Program, debug-symbol and config files in an archive are never
                    ' extracted.
                    If entry.FileName.Contains(".pdb") Or entry.FileName.Contains(".xml") Or entry.FileName.Contains(".application") Or entry.FileName.Contains(".dll") Or entry.FileName.Contains(".exe") Or entry.FileName.Contains(".manifest") Or entry.FileName.Contains(".config") Then
                        Continue For
                    End If
                    ' Entries whose names resolve outside root, for example "..\x", are skipped.
                    If Not IsInsideFolder(path, entry.FileName) Then
                        Continue For
                    End If
                    entry.Extract(path, ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using
            Try
                Dim version_current As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
                Dim currentMajor As String = version_current.FileMajorPart & "." & version_current.FileMinorPart & "." & version_current.FileBuildPart & "." & version_current.FilePrivatePart
                version_current = Nothing
                File.Delete(root & "JomPAY" & currentMajor & ".crt")
            Catch ex As Exception

            End Try
            log = "OP-0100 : Restored successfully."
            MsgBox(log)
            logUAL()
            logBR()
        Catch ex As Exception
            log = "OP-0101 : Invalid backup file."
            MsgBox(log)
            logUAL()
            logBR()
        End Try
    End Sub

    ''' <summary>
    ''' Resolves entryName against baseFolder and accepts it only if the full path stays under it.
    ''' An empty base means the current directory.
    ''' </summary>
    Friend Shared Function IsInsideFolder(baseFolder As String, entryName As String) As Boolean
        Dim basePath As String = System.IO.Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder))
        ' The trailing separator stops "C:\data" from accepting "C:\database\x" as a prefix match.
        If Not basePath.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then basePath &= System.IO.Path.DirectorySeparatorChar
        ' GetFullPath collapses ".." segments before the check. A rooted entryName replaces the
        ' base in Path.Combine and is then rejected unless it lies under the base.
        Dim target As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(basePath, entryName))
        ' The comparison ignores case.
        Return target.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Zips the whole root folder with AES-256, using the current debit account as the password.
    ''' Restore uses the same value for ordinary archives.
    ''' </summary>
    Private Sub ButtonBRbackup_Click(sender As Object, e As EventArgs) Handles ButtonBRbackup.Click
        If SaveFileDialogBR.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        log = "OP-0100 : Backup successfully saved."
        logUAL()
        logBR()
        Using zip As ZipFile = New ZipFile()
            zip.Password = current_debitaccount
            zip.Encryption = EncryptionAlgorithm.WinZipAes256
            zip.AddDirectory(root)
            zip.Save(SaveFileDialogBR.FileName)
            MsgBox(log)
        End Using

    End Sub

    Private Sub PanelSEL_Paint(sender As Object, e As PaintEventArgs) Handles PanelSEL.Paint

    End Sub

    Private Sub ButtonBRexcel_Click(sender As Object, e As EventArgs) Handles ButtonBRexcel.Click
        If SaveFileDialogExcel.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim file As String = SaveFileDialogExcel.FileName
        ' Writes the report browser's HTML text unchanged. Running the filter first is what gives
        ' it content.
        Dim excel As New StreamWriter(file)
        excel.Write(WebBrowserBR.DocumentText)
        excel.Close()
        log = "OP-0001 : Excel has been successfully saved as " & file
        MsgBox(log)
        logUAL()
    End Sub

    Private Sub ButtonBRpdf_Click(sender As Object, e As EventArgs) Handles ButtonBRpdf.Click
        If SaveFileDialogPdf.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        Dim pdfDoc As New Document()
        Dim sr As StringReader
        ' An empty document is replaced by a minimal body so the XHTML parser has something to
        ' parse.
        If String.IsNullOrEmpty(WebBrowserBR.DocumentText) Then
            sr = New StringReader("<html><body>&nbsp;</body></html>")
        Else
            ' The report's 16px font size is reduced to 10px for the PDF, but only where the text
            ' "16px" appears.
            sr = New StringReader(WebBrowserBR.DocumentText.Replace("16px", "10px"))
        End If

        ' Document.Close writes the PDF into fs, so it must run inside the Using block before the
        ' stream is disposed.
        Using fs As New System.IO.FileStream(SaveFileDialogPdf.FileName, System.IO.FileMode.Create)
            Dim writer As PdfWriter = PdfWriter.GetInstance(pdfDoc, fs)
            pdfDoc.Open()
            Dim obj As XMLWorkerHelper = XMLWorkerHelper.GetInstance()
            obj.ParseXHtml(writer, pdfDoc, sr)
            pdfDoc.Close()
        End Using

        log = "OP-0001 : PDF has been successfully saved as " & SaveFileDialogPdf.FileName
        MsgBox(log)
        logUAL()
    End Sub

    Private Sub ButtonBRPrint_Click(sender As Object, e As EventArgs) Handles ButtonBRprint.Click
        WebBrowserBR.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Builds the backup/restore log report from root\log\br. Only files named as a number plus
    ''' ".dat" are read. A file is used when its number lies between the numeric values of the two
    ''' pickers' Text, so the picker format must produce the same digits as the file names.
    ''' </summary>
    Private Sub ButtonBRfilter_Click(sender As Object, e As EventArgs) Handles ButtonBRfilter.Click
        Dim directoryInfo As DirectoryInfo = New DirectoryInfo(root & "log\br")
        Dim fis As FileInfo() = directoryInfo.GetFiles()
        Dim snList As List(Of String) = New List(Of String)

        Dim flag As Boolean
        For Each fi As FileInfo In fis
            If Not IsNumeric(fi.Name.Replace(".dat", "")) Then Continue For
            If CLng(fi.Name.Replace(".dat", "")) >= CLng(DateTimePickerBRfrom.Text) And CLng(fi.Name.Replace(".dat", "")) <= CLng(DateTimePickerBRto.Text) Then
                ' The records FilterRecords returns for each file are appended in file order. A
                ' Nothing result is skipped.
                Dim tmpList = fw.FilterRecords(fi.FullName, "Log Description", " ")
                If Not tmpList Is Nothing Then
                    snList.AddRange(tmpList)
                End If
            End If
        Next

        Dim i As Integer = 0
        Dim body As String = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
        Dim Record_dict As Dictionary(Of String, String)
        Dim flag2 As Boolean = True
        For Each s In snList.ToArray()
            If s = "" Then Continue For
            Record_dict = fr.ReadRecord(s)
            ' A record lacking Filename or Type, or whose Type is not "BR", blanks the browser and
            ' abandons the whole report, including rows already built.
            If Not ContainsDic(Record_dict.Keys, "Filename") Or Not ContainsDic(Record_dict.Keys, "Type") Then
                WebBrowserBR.Navigate("about:blank")
                WebBrowserBR.Document.OpenNew(False)
                WebBrowserBR.Document.Write("")
                WebBrowserBR.Refresh()
                Exit Sub
            End If
            If Record_dict("Type") <> "BR" Then
                WebBrowserBR.Navigate("about:blank")
                WebBrowserBR.Document.OpenNew(False)
                WebBrowserBR.Document.Write("")
                WebBrowserBR.Refresh()
                Exit Sub
            End If
            ' The header tables are emitted once, before the first row, using flag2.
            If flag2 Then
                body = body & "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>System Backup &amp; Restore Log : " & DateTimePickerBRfrom.Text & " - " & DateTimePickerBRto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td width='5%'><b>No.</b></td><td><b>Log Description</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                flag2 = False
            End If
            i += 1
            ' i numbers the rows from 1 in the order they were collected.
            body = body & "<tr><td>" & i & "&nbsp;</td><td>" & Record_dict("Log Description") & "&nbsp;</td><td>" & Record_dict("Date and Time") & "&nbsp;</td></tr>"
            flag = True
        Next
        ' flag starts False by default in VB, so when no row was written the header is followed by
        ' a "No Record Found" row.
        If Not flag Then
            body = body & "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='3'><b>System Backup &amp; Restore Log : " & DateTimePickerBRfrom.Text & " - " & DateTimePickerBRto.Text & "</b></td></tr></table><div>&nbsp;</div><table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'><tr><td colspan='3'><b>No Record Found.</b></td></tr>"
        End If
        ' Closes whichever table was opened last: the data table or the one holding the no-record
        ' row.
        body = body & "</table></body></html>"
        ' Navigating to about:blank first provides a document that OpenNew and Write can replace
        ' with the built HTML.
        WebBrowserBR.Navigate("about:blank")
        WebBrowserBR.Document.OpenNew(False)
        WebBrowserBR.Document.Write(body)
        WebBrowserBR.Refresh()
    End Sub

End Class
