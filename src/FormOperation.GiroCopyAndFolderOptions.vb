' Wires clicks on HTML elements shown in the WebBrowser panes to user, role and favourite actions,
' and imports a payment file into the PDM grid. It also saves per-user giro folder options and
' keeps from/to date pickers in order. When a browser's document title changes, numbered element
' ids such as "updaterole7" get click handlers, and UpdateRole then turns the clicked element's
' Name into a lookup key for fw.SeekRecord and fr.ReadRecord. The import, role editing and folder
' saving all share form-level state such as root, log, enc_special and current_special. Results
' are reported through log and logUAL.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.tool.xml

Partial Public Class FormOperation
    Inherits Form

    ''' <summary>
    ''' Fills FormRole from the stored role record, shows it modally, and reloads the role list with
    ''' LoadASRole once the dialog closes so any saved edit shows up.
    ''' </summary>
    Private Sub UpdateRole(sender As Object, e As HtmlElementEventArgs)
        ' Runs before any field is filled, so whatever it resets is then overwritten by this
        ' role's stored values.
        CleanRoleForm()
        Dim button As HtmlElement = DirectCast(sender, HtmlElement)
        ' The role name is the value searched for in roles.crt, so it is locked while an existing
        ' role is edited.
        FormRole.TextBoxRole.ReadOnly = True
        FormRole.LabelPDMmake.Visible = True
        FormRole.LabelPDMamend.Visible = True
        ' The key is what remains of the element's Name after every "updaterole" is removed; an
        ' element named "updaterole3" seeks the Role value "3".
        Dim filepath As String = fw.SeekRecord(root & "system\roles.crt", "Role", button.Name.Replace("updaterole", ""))
        Dim line As Dictionary(Of String, String) = fr.ReadRecord(filepath)
        ' Item throws KeyNotFoundException if the record lacks any of the audit keys read here,
        ' and nothing in this method catches it.
        FormRole.LabelPDMmake.Text = "Last Make by " & line.Item("Last Make Username") & "  " & line.Item("Last Make Date")

        FormRole.LabelPDMamend.Text = "Last Amend by " & line.Item("Last Amend Username") & "  " & line.Item("Last Amend Date")

        ' The raw make username and date are stored on FormRole apart from the label text, for
        ' that form's own use.
        FormRole.last_make_username = line.Item("Last Make Username")
        FormRole.last_make_date = line.Item("Last Make Date")

        FormRole.TextBoxRole.Text = line.Item("Role")
        ' Permission is one string of brace-wrapped tokens, and each box is ticked only if its
        ' exact "{CheckBoxName}" token occurs in it. For "{CheckBoxPDMv}{CheckBoxRv}", only PDMv
        ' and Rv are ticked. The braces keep "{CheckBoxMFv}" from matching inside
        ' "{CheckBoxMFMv}".
        If line.Item("Permission").Contains("{CheckBoxPDMv}") Then FormRole.CheckBoxPDMv.Checked = True Else FormRole.CheckBoxPDMv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxPDMae}") Then FormRole.CheckBoxPDMae.Checked = True Else FormRole.CheckBoxPDMae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxPDMep}") Then FormRole.CheckBoxPDMep.Checked = True Else FormRole.CheckBoxPDMep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJDMv}") Then FormRole.CheckBoxJDMv.Checked = True Else FormRole.CheckBoxJDMv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJDMae}") Then FormRole.CheckBoxJDMae.Checked = True Else FormRole.CheckBoxJDMae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJDMep}") Then FormRole.CheckBoxJDMep.Checked = True Else FormRole.CheckBoxJDMep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxRv}") Then FormRole.CheckBoxRv.Checked = True Else FormRole.CheckBoxRv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxRep}") Then FormRole.CheckBoxRep.Checked = True Else FormRole.CheckBoxRep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxUALv}") Then FormRole.CheckBoxUALv.Checked = True Else FormRole.CheckBoxUALv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxUALep}") Then FormRole.CheckBoxUALep.Checked = True Else FormRole.CheckBoxUALep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxSELv}") Then FormRole.CheckBoxSELv.Checked = True Else FormRole.CheckBoxSELv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxSELep}") Then FormRole.CheckBoxSELep.Checked = True Else FormRole.CheckBoxSELep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEPFv}") Then FormRole.CheckBoxEPFv.Checked = True Else FormRole.CheckBoxEPFv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEPFae}") Then FormRole.CheckBoxEPFae.Checked = True Else FormRole.CheckBoxEPFae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEPFep}") Then FormRole.CheckBoxEPFep.Checked = True Else FormRole.CheckBoxEPFep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEJFv}") Then FormRole.CheckBoxEJFv.Checked = True Else FormRole.CheckBoxEJFv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEJFae}") Then FormRole.CheckBoxEJFae.Checked = True Else FormRole.CheckBoxEJFae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxEJFep}") Then FormRole.CheckBoxEJFep.Checked = True Else FormRole.CheckBoxEJFep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxASv}") Then FormRole.CheckBoxASv.Checked = True Else FormRole.CheckBoxASv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxASae}") Then FormRole.CheckBoxASae.Checked = True Else FormRole.CheckBoxASae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxASep}") Then FormRole.CheckBoxASep.Checked = True Else FormRole.CheckBoxASep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxPFVv}") Then FormRole.CheckBoxPFVv.Checked = True Else FormRole.CheckBoxPFVv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxPFVep}") Then FormRole.CheckBoxPFVep.Checked = True Else FormRole.CheckBoxPFVep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJFVv}") Then FormRole.CheckBoxJFVv.Checked = True Else FormRole.CheckBoxJFVv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJFVep}") Then FormRole.CheckBoxJFVep.Checked = True Else FormRole.CheckBoxJFVep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxFOv}") Then FormRole.CheckBoxFOv.Checked = True Else FormRole.CheckBoxFOv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxFOae}") Then FormRole.CheckBoxFOae.Checked = True Else FormRole.CheckBoxFOae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFv}") Then FormRole.CheckBoxMFv.Checked = True Else FormRole.CheckBoxMFv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFae}") Then FormRole.CheckBoxMFae.Checked = True Else FormRole.CheckBoxMFae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFep}") Then FormRole.CheckBoxMFep.Checked = True Else FormRole.CheckBoxMFep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJFv}") Then FormRole.CheckBoxJFv.Checked = True Else FormRole.CheckBoxJFv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJFae}") Then FormRole.CheckBoxJFae.Checked = True Else FormRole.CheckBoxJFae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxJFep}") Then FormRole.CheckBoxJFep.Checked = True Else FormRole.CheckBoxJFep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxBRv}") Then FormRole.CheckBoxBRv.Checked = True Else FormRole.CheckBoxBRv.Checked = False
        If line.Item("Permission").Contains("{CheckBoxBRep}") Then FormRole.CheckBoxBRep.Checked = True Else FormRole.CheckBoxBRep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMDMae}") Then FormRole.CheckBoxMDMae.Checked = True Else FormRole.CheckBoxMDMae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMDMep}") Then FormRole.CheckBoxMDMep.Checked = True Else FormRole.CheckBoxMDMep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMDMv}") Then FormRole.CheckBoxMDMv.Checked = True Else FormRole.CheckBoxMDMv.Checked = False

        If line.Item("Permission").Contains("{CheckBoxMFae}") Then FormRole.CheckBoxMFae.Checked = True Else FormRole.CheckBoxMFae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFep}") Then FormRole.CheckBoxMFep.Checked = True Else FormRole.CheckBoxMFep.Checked = False

        If line.Item("Permission").Contains("{CheckBoxMFMae}") Then FormRole.CheckBoxMFMae.Checked = True Else FormRole.CheckBoxMFMae.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFMep}") Then FormRole.CheckBoxMFMep.Checked = True Else FormRole.CheckBoxMFMep.Checked = False
        If line.Item("Permission").Contains("{CheckBoxMFMv}") Then FormRole.CheckBoxMFMv.Checked = True Else FormRole.CheckBoxMFMv.Checked = False

        ' Only the exact, case-sensitive Status "Active" ticks CheckBox1; any other value unticks
        ' it.
        If line.Item("Status") = "Active" Then FormRole.CheckBox1.Checked = True Else FormRole.CheckBox1.Checked = False
        FormRole.Text = "Edit Role - " & button.Name.Replace("updaterole", "")
        ' ShowDialog blocks until FormRole closes, so LoadASRole runs only afterwards. DoEvents
        ' lets pending window messages run before and after the reload.
        FormRole.ShowDialog()
        Application.DoEvents()
        LoadASRole()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A title change is used as the signal that a new page is loaded, and handlers are attached to
    ''' its elements. Each id is checked for Nothing first, because a page may lack any of them.
    ''' </summary>
    Private Sub WebBrowserAS_DocumentTitleChanged(sender As Object, e As EventArgs) Handles WebBrowserAS.DocumentTitleChanged
        If WebBrowserAS.Document.GetElementById("adduser") IsNot Nothing Then
            AddHandler WebBrowserAS.Document.GetElementById("adduser").Click, AddressOf AddUser
        End If
        If WebBrowserAS.Document.GetElementById("addrole") IsNot Nothing Then
            AddHandler WebBrowserAS.Document.GetElementById("addrole").Click, AddressOf AddRole
        End If

        ' Only suffixes 1 to 100 are probed, so a row whose id ends in a larger number gets no
        ' handler. Gaps are fine because each id is checked on its own.
        For c1 As Integer = 1 To 100
            If WebBrowserAS.Document.GetElementById("updateuser" & c1) IsNot Nothing Then
                AddHandler WebBrowserAS.Document.GetElementById("updateuser" & c1).Click, AddressOf UpdateUser
            End If

            If WebBrowserAS.Document.GetElementById("deleteuser" & c1) IsNot Nothing Then
                AddHandler WebBrowserAS.Document.GetElementById("deleteuser" & c1).Click, AddressOf DeleteUser
            End If

            If WebBrowserAS.Document.GetElementById("updaterole" & c1) IsNot Nothing Then
                AddHandler WebBrowserAS.Document.GetElementById("updaterole" & c1).Click, AddressOf UpdateRole
            End If

            If WebBrowserAS.Document.GetElementById("deleterole" & c1) IsNot Nothing Then
                AddHandler WebBrowserAS.Document.GetElementById("deleterole" & c1).Click, AddressOf DeleteRole
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same wiring for the favourites page, which probes numbered ids up to 1000.
    ''' </summary>
    Private Sub WebBrowserMF_DocumentTitleChanged(sender As Object, e As EventArgs) Handles WebBrowserMF.DocumentTitleChanged
        If WebBrowserMF.Document.GetElementById("addfavourite") IsNot Nothing Then
            AddHandler WebBrowserMF.Document.GetElementById("addfavourite").Click, AddressOf AddFavourite
        End If

        For c1 As Integer = 1 To 1000
            If WebBrowserMF.Document.GetElementById("updatefavourite" & c1) IsNot Nothing Then
                AddHandler WebBrowserMF.Document.GetElementById("updatefavourite" & c1).Click, AddressOf UpdateFavourite
            End If
            If WebBrowserMF.Document.GetElementById("deletefavourite" & c1) IsNot Nothing Then
                AddHandler WebBrowserMF.Document.GetElementById("deletefavourite" & c1).Click, AddressOf DeleteFavourite
            End If
        Next

        ' The id "deletefavourite" with no number goes to DeleteFavourites, a different handler
        ' from the numbered per-row DeleteFavourite.
        If WebBrowserMF.Document.GetElementById("deletefavourite") IsNot Nothing Then
            AddHandler WebBrowserMF.Document.GetElementById("deletefavourite").Click, AddressOf DeleteFavourites
        End If

        If WebBrowserMF.Document.GetElementById("addfavouriteinbulk") IsNot Nothing Then
            AddHandler WebBrowserMF.Document.GetElementById("addfavouriteinbulk").Click, AddressOf BulkFavourites
        End If
    End Sub

    ''' <summary>
    ''' Shows the bulk dialog modally with this form as owner and reloads the grid only after the
    ''' dialog closes.
    ''' </summary>
    Public Sub BulkJFavourites()
        FormBulkJompayFavourite.ShowDialog(Me)
        LoadGridJFavourite()
    End Sub

    Public Sub BulkFavourites()
        FormBulkGiroFavourite.ShowDialog(Me)
        LoadGridFavourite()
    End Sub

    ''' <summary>
    ''' Lets the user pick a saved .dat or .mzh file, validates it, and loads its rows into
    ''' DataGridViewPDM and the payer text boxes. It then calls PDMsavefile and focuses the first
    ''' tab and cell. A .dat file holds one record per line, read by fr.ReadRecord. In a .mzh file,
    ''' the first element is the debit account name and the second holds newline-separated,
    ''' semicolon-delimited records.
    ''' </summary>
    Private Sub ButtonPDMcopy_Click(sender As Object, e As EventArgs) Handles ButtonPDMcopy.Click
        ' Location is a filesystem path, so the result is the path to the data folder beside the executable.
        ' Replace is case-sensitive and leaves the value unchanged if the executable name differs.
        OpenFileDialogPFV.InitialDirectory = System.Reflection.Assembly.GetExecutingAssembly().Location.Replace("mgct.EXE", "data")
        If OpenFileDialogPFV.ShowDialog() = DialogResult.OK Then
            TextBoxPFVBrowse.Text = OpenFileDialogPFV.FileName
            ' enc_special takes the session's current_special before fr.ReadFile is called. It is
            ' reset to "" before the validation exits and again after parsing.
            enc_special = current_special
            Dim line As String() = fr.ReadFile(TextBoxPFVBrowse.Text)

            ' EndsWith here is case-sensitive, so a name ending ".DAT" matches neither branch. In
            ' that case the grid is left as it was, and the reset and PDMsavefile below still run.
            If TextBoxPFVBrowse.Text.EndsWith(".dat") Then
                ' The .dat branch replaces the grid. A bad record later in the file exits with the
                ' earlier rows already added.
                DataGridViewPDM.Rows.Clear()
                For Each datline In line
                    ' GoTo a jumps to the label just before Next, skipping blank lines without
                    ' parsing them.
                    If datline = "" Then GoTo a

                    Dim datarray As Dictionary(Of String, String) = fr.ReadRecord(datline)
                    ' Each record must carry a Filename equal to the chosen file's own name. A
                    ' record saying "pay01.dat" is accepted only from a file named pay01.dat, so a
                    ' renamed copy fails with OP-0021.
                    If ContainsDic(datarray.Keys, "Filename") = False Then
                        log = "OP-0021 : Invalid file type."
                        MsgBox(log)
                        logUAL()
                        enc_special = ""
                        Exit Sub
                    Else
                        If datarray.Item("Filename") <> Path.GetFileName(TextBoxPFVBrowse.Text) Then
                            log = "OP-0021 : Invalid file type."
                            MsgBox(log)
                            logUAL()
                            enc_special = ""
                            Exit Sub
                        End If
                    End If


                    ' Rows.Add puts the new row just above the uncommitted editing row, so it sits
                    ' at Count - 2. After the first add, Count is 2 and the row is index 0.
                    DataGridViewPDM.Rows.Add()
                    ' The title and payer fields are set from every record, so the last record's
                    ' values remain. A missing title keeps the previous text, while missing payer
                    ' fields blank their boxes.
                    If ContainsDic(datarray.Keys, "title") = True Then TextBoxPDMtitle.Text = datarray.Item("title")
                    If datarray.ContainsKey("Recipient Reference for Payer") Then TextBoxPDMrrp.Text = datarray.Item("Recipient Reference for Payer") Else TextBoxPDMrrp.Text = ""
                    If datarray.ContainsKey("Other Payment Details for Payer") Then TextBoxPDMopd.Text = datarray.Item("Other Payment Details for Payer") Else TextBoxPDMopd.Text = ""
                    ' These keys are read with Item, and the .dat branch has no Try, so a record
                    ' missing any of them throws out of the handler.
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("bn").Value = datarray.Item("Beneficiary Name")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("ba").Value = datarray.Item("Beneficiary Account")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("amount").Value = datarray.Item("Amount")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("rbi").Value = datarray.Item("Receiving Bank ID")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("pd").Value = datarray.Item("Recipient Other Payment Details")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("rr").Value = datarray.Item("Recipient Reference")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("nic").Value = datarray.Item("New IC")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("oic").Value = datarray.Item("Old IC")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("brn").Value = datarray.Item("Business Reg No")
                    DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("pn").Value = datarray.Item("Passport No")
a:
                Next
            ElseIf TextBoxPFVBrowse.Text.EndsWith(".mzh") Then

                ' Any exception while parsing, such as a file with fewer than two elements or a
                ' short "A" field, lands in the catch. After the catch, flow still reaches the
                ' reset and PDMsavefile below.
                Try
                    Dim gridposition As Integer = 0
                    Dim tempbankid As String = ""
                    If current_special = "" And line(0) = "" Then MsgBox("You are not allowed to copy record created by authorized personnel.") : Exit Sub
                    ' Unlike the .dat branch, this branch does not clear the grid, so imported
                    ' rows are appended to the existing ones.
                    Dim impline As String() = Split(line(1), vbNewLine)
                    ' The record block must contain at least one semicolon to count as a .mzh
                    ' payload.
                    If line(1).Contains(";") = False Then
                        log = "OP-0121 : Invalid file format."
                        logUAL()
                        MsgBox(log)
                        enc_special = ""
                        Exit Sub
                    End If
                    ' The stored account name must match current_accountname exactly, or the
                    ' import stops with OP-0120.
                    If line(0) <> current_accountname Then
                        log = "OP-0120: Invalid debit account."
                        logUAL()
                        MsgBox(log)
                        enc_special = ""
                        Exit Sub
                    End If

                    For Each imp In impline
                        Dim impdetail As String() = Split(imp, ";")
                        ' The first field gives the record type. "H" sets the bank id for every
                        ' later "T" row, "F" sets payer fields, "T" starts a row, and "A" adds
                        ' detail to the current row.
                        If impdetail(0) = "H" Then
                            Try
                                ' Field 8 is looked up in options_rbi; if the lookup throws, the
                                ' bank id becomes "" instead of aborting the import.
                                tempbankid = options_rbi(impdetail(8))
                            Catch ex As Exception
                                tempbankid = ""
                            End Try

                        ElseIf impdetail(0) = "F" Then
                            TextBoxPDMrrp.Text = impdetail(1).Trim
                            TextBoxPDMopd.Text = impdetail(2).Trim

                        ElseIf impdetail(0) = "T" Then
                            ' Resetting the counter makes the "A" records that follow number from
                            ' 1 again for this new row.
                            gridposition = 0
                            DataGridViewPDM.Rows.Add()
                            DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("rbi").Value = tempbankid
                            ' T fields: index 5 is the beneficiary name, 3 the account and 6 the
                            ' amount.
                            DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("bn").Value = impdetail(5)
                            DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("ba").Value = impdetail(3)
                            DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("amount").Value = impdetail(6)

                        ElseIf impdetail(0) = "A" Then
                            ' The first "A" after a "T" is counted but ignored, only the second
                            ' and third fill cells, and a fourth or later is ignored.
                            gridposition += 1

                            If gridposition = 2 Then
                                ' Fixed-width split: characters 0-19 go to payment details and the
                                ' rest to the reference. For a 30-character field, pd is the first
                                ' 20 trimmed and rr the last 10 trimmed. A field shorter than 20
                                ' characters makes Substring throw.
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("pd").Value = impdetail(1).Substring(0, 20).Trim
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("rr").Value = impdetail(1).Substring(20).Trim
                            ElseIf gridposition = 3 Then
                                ' The third "A" is split at fixed offsets: 0-11 is the new IC,
                                ' 12-19 the old IC, 20-39 the business registration number, and 40
                                ' onwards the passport number. It needs at least 40 characters.
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("nic").Value = impdetail(1).Substring(0, 12).Trim
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("oic").Value = impdetail(1).Substring(12, 8).Trim
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("brn").Value = impdetail(1).Substring(20, 20).Trim
                                DataGridViewPDM.Rows(DataGridViewPDM.Rows.Count - 2).Cells("pn").Value = impdetail(1).Substring(40).Trim

                            End If
                        End If
                    Next
                Catch ex As Exception
                    MsgBox("You are not authorised to view the file.")
                End Try

            End If
            ' Both branches finish here. The grid is saved with PDMsavefile, then the first tab
            ' and first cell are selected.
            enc_special = ""
            PDMsavefile()
            TabControl1.SelectedIndex = 0
            DataGridViewPDM.Rows(0).Cells(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the current user's folder-option record to folderoptions.crt, keyed by Username. It
    ''' updates the existing record when SeekRecord returns a non-empty result and inserts one
    ''' otherwise. Both make and amend fields get the current user and time, so an update overwrites
    ''' the earlier make details.
    ''' </summary>
    Sub FOsave_giro()
        Dim folderoptionsdata As String = root & "system\folderoptions.crt"
        Dim user As New Dictionary(Of String, String)

        Dim lc As String = ""

        user.Add("Username", current_username)
        user.Add("folderoption_1", folderoption_1)
        user.Add("folderoption_1_path", folderoption_1_path)

        user.Add("Last Make Username", current_username)
        user.Add("Last Amend Username", current_username)
        ' With a custom pattern, the "/" and ":" are replaced by the current culture's date and
        ' time separators.
        user.Add("Last Make Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))
        user.Add("Last Amend Date", Date.Now.ToString("dd/MM/yyyy HH:mm:ss"))

        ' The same insert call is used when the file is absent and when no record for this user is
        ' found.
        If File.Exists(folderoptionsdata) Then
            lc = fw.SeekRecord(folderoptionsdata, "Username", current_username)
            If String.IsNullOrEmpty(lc) Then
                fw.InsertRecord(folderoptionsdata, user)
            Else
                fw.UpdateRecord(folderoptionsdata, lc, user)
            End If
        Else
            fw.InsertRecord(folderoptionsdata, user)
        End If
        log = "OP-0035 : Folder options of " & current_username & " successfully saved."
        logUAL()
    End Sub

    ''' <summary>
    ''' The other radio is unchecked in code before the choice is saved. Option 2's trailing
    ''' "......" is stripped before being re-added, so repeated clicks leave exactly one: "Custom"
    ''' becomes "Custom......", not "Custom............".
    ''' </summary>
    Private Sub RadioButtonFO_giro1_Click(sender As Object, e As EventArgs) Handles RadioButtonFO_giro1.Click
        RadioButtonFO_giro2.Checked = False
        folderoption_1 = "1"
        FOsave_giro()
        RadioButtonFO_giro2.Text = RadioButtonFO_giro2.Text.Replace("......", "") & "......"
        Button_giro.Enabled = False
    End Sub

    ''' <summary>
    ''' Choosing option 2 removes the dots and enables the folder button, which option 1 disables.
    ''' </summary>
    Private Sub RadioButtonFO_giro2_Click(sender As Object, e As EventArgs) Handles RadioButtonFO_giro2.Click
        RadioButtonFO_giro1.Checked = False
        folderoption_1 = "2"
        FOsave_giro()
        RadioButtonFO_giro2.Text = RadioButtonFO_giro2.Text.Replace("......", "")
        Button_giro.Enabled = True
    End Sub

    Private Sub Button_giro_Click(sender As Object, e As EventArgs) Handles Button_giro.Click
        Try
            ' Any error from setting the starting folder is swallowed, so the dialog still opens.
            FolderBrowserDialogFO.SelectedPath = folderoption_1_path
        Catch ex As Exception

        End Try

        If FolderBrowserDialogFO.ShowDialog() = DialogResult.OK Then
            ' Answering No leaves the text box, folderoption_1_path and the saved record
            ' unchanged.
            Dim m As MsgBoxResult = MsgBox("Confirm saved all files to " & FolderBrowserDialogFO.SelectedPath, MsgBoxStyle.YesNo)
            If m = MsgBoxResult.No Then Exit Sub
            TextBox_giro.Text = FolderBrowserDialogFO.SelectedPath
            folderoption_1_path = FolderBrowserDialogFO.SelectedPath
            FOsave_giro()
        End If
    End Sub

    ''' <summary>
    ''' Ticks compare the full date and time. If "from" moves past "to", "to" is pushed forward to
    ''' match; from the 10th with to on the 5th, to becomes the 10th.
    ''' </summary>
    Private Sub DateTimePickerRfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerRfrom.ValueChanged
        ' Setting "to" raises its own ValueChanged, which then sees equal ticks and changes
        ' nothing, so the handlers do not loop.
        If DateTimePickerRfrom.Value.Ticks > DateTimePickerRto.Value.Ticks Then DateTimePickerRto.Value = DateTimePickerRfrom.Value
    End Sub
    ''' <summary>
    ''' If "to" is moved before "from", it is snapped back to "from", keeping the range
    ''' non-negative.
    ''' </summary>
    Private Sub DateTimePickerRto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerRto.ValueChanged
        If DateTimePickerRto.Value.Ticks < DateTimePickerRfrom.Value.Ticks Then DateTimePickerRto.Value = DateTimePickerRfrom.Value
    End Sub

    Private Sub DateTimePickerEPFfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerEPFfrom.ValueChanged
        If DateTimePickerEPFfrom.Value.Ticks > DateTimePickerEPFto.Value.Ticks Then DateTimePickerEPFto.Value = DateTimePickerEPFfrom.Value
    End Sub
    Private Sub DateTimePickerEPFto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerEPFto.ValueChanged
        If DateTimePickerEPFto.Value.Ticks < DateTimePickerEPFfrom.Value.Ticks Then DateTimePickerEPFto.Value = DateTimePickerEPFfrom.Value
    End Sub
    Private Sub DateTimePickerSELfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerSELfrom.ValueChanged
        If DateTimePickerSELfrom.Value.Ticks > DateTimePickerSELto.Value.Ticks Then DateTimePickerSELto.Value = DateTimePickerSELfrom.Value
    End Sub
    Private Sub DateTimePickerSELto_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerSELto.ValueChanged
        If DateTimePickerSELto.Value.Ticks < DateTimePickerSELfrom.Value.Ticks Then DateTimePickerSELto.Value = DateTimePickerSELfrom.Value
    End Sub
    Private Sub DateTimePickerUALfrom_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerUALfrom.ValueChanged
        If DateTimePickerUALfrom.Value.Ticks > DateTimePickerUALto.Value.Ticks Then DateTimePickerUALto.Value = DateTimePickerUALfrom.Value
    End Sub

End Class
