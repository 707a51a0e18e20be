Imports System.IO
Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a menu heading. It runs from field initializers, before InitializeComponent, so it
    ''' only makes the label; Init adds it to the menu.
    ''' </summary>
    Private Function FormatTitle(text As String) As Label
        Dim title As New Label
        title.BackColor = Color.FromArgb(25, 25, 80)
        title.ForeColor = Color.White
        title.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)
        title.Margin = New Padding(0)
        title.Size = New Size(187, 31)
        title.TextAlign = ContentAlignment.MiddleLeft
        title.Text = text
        Return title
    End Function

    ''' <summary>
    ''' Every menu label goes back to SteelBlue (Logout keeps its colour), every content panel is
    ''' hidden and p is shown. The caller then colours its own label.
    ''' </summary>
    Private Sub SelectPanel(p As Panel)
        For Each c As Control In SplitContainer1.Panel1.Controls
            If c.Cursor = Cursors.Hand AndAlso c IsNot LabelLogout Then c.BackColor = Color.SteelBlue
        Next
        For Each c As Control In SplitContainer1.Panel2.Controls
            c.Visible = False
        Next
        p.Visible = True
    End Sub

    ''' <summary>
    ''' Lays out the menu for paymentmethod ("" before a method is chosen, "G", "J" or "M") and the
    ''' user's permission: an item shows when current_permission holds "{CheckBox" token "v}", or
    ''' when it has no token. Admin sees Admin Setting and the items without a token.
    ''' </summary>
    Public Sub Init()
        Dim menu As New List(Of Object()) From {
            New Object() {LabelTitleRalmelix, "", LabelHome, "", LabelMD, "", LabelTC, ""},
            New Object() {LabelTitleGiro, "G", LabelPDM, "PDM", LabelPDMCP, "PDM", LabelPFV, "PFV", LabelEPF, "EPF", LabelMF, "MF"},
            New Object() {LabelTitleJomPAY, "J", LabelJDM, "JDM", LabelJDMCP, "JDM", LabelJFV, "JFV", LabelEJF, "EJF", LabelJF, "JF"},
            New Object() {LabelTitleMgeb, "M", LabelMgebDM, "MDM", LabelMgebFV, "MDM", LabelMgebF, "MFM"},
            New Object() {LabelTitleLog, "", LabelR, "R", LabelUAL, "UAL", LabelSEL, "SEL"},
            New Object() {LabelTitleAdmin, "", LabelAS, "AS", LabelFO, "FO", LabelBR, "BR", LabelCP, "", LabelLogout, ""}}
        Dim y As Integer = 0
        For Each group In menu
            Dim title As Label = group(0)
            Dim shown As Boolean = False
            SplitContainer1.Panel1.Controls.Add(title)
            title.Visible = False
            ' Visible reads False until the form is shown, so the layout keeps its own flags.
            For i = 2 To group.Length - 1 Step 2
                Dim item As Label = group(i)
                Dim visible As Boolean = (group(1) = "" Or group(1) = paymentmethod) And Allowed(group(i + 1), "v")
                item.Visible = visible
                If visible And Not shown Then
                    title.Location = New Point(0, y)
                    title.Visible = True
                    shown = True
                    y += 31
                End If
                If visible Then
                    item.Location = New Point(0, y)
                    y += 31
                End If
            Next
        Next

        ' Export and print buttons need the area's "ep" token, encrypt and folder choices its "ae".
        Dim gates As New List(Of Object()) From {
            New Object() {"R", "ep", ButtonRexcel, ButtonRpdf, ButtonRPrint},
            New Object() {"UAL", "ep", ButtonUALexcel, ButtonUALpdf, ButtonUALPrint},
            New Object() {"SEL", "ep", ButtonSELexcel, ButtonSELpdf, ButtonSELPrint},
            New Object() {"EPF", "ep", ButtonEPFexcel, ButtonEPFpdf, ButtonEPFPrint},
            New Object() {"EJF", "ep", ButtonEJFexcel, ButtonEJFpdf, ButtonEJFPrint},
            New Object() {"AS", "ep", ButtonASexcel, ButtonASpdf, ButtonASPrint},
            New Object() {"MF", "ep", ButtonMFexcel, ButtonMFpdf, ButtonMFPrint},
            New Object() {"JF", "ep", ButtonJFexcel, ButtonJFpdf, ButtonJFprint},
            New Object() {"MFM", "ep", ButtonMgebFexcel, ButtonMgebFpdf, ButtonMgebFprint},
            New Object() {"BR", "ep", ButtonBRexcel, ButtonBRpdf, ButtonBRprint},
            New Object() {"PFV", "ep", ButtonPFVPrint},
            New Object() {"JFV", "ep", ButtonJFVPrint},
            New Object() {"EPF", "ae", ButtonEPFencrypt},
            New Object() {"EJF", "ae", ButtonEJFencrypt},
            New Object() {"FO", "ae", RadioButtonFO_giro1, RadioButtonFO_giro2, Button_giro, RadioButtonFO_jompay1, RadioButtonFO_jompay2, Button_jompay, RadioButtonFO_mgeb1, RadioButtonFO_mgeb2, Button_mgeb}}
        For Each gate In gates
            For i = 2 To gate.Length - 1
                CType(gate(i), Control).Visible = Allowed(gate(0), gate(1))
            Next
        Next

        Me.KeyPreview = True
        ' Under Mono a DateTimePicker has no Text until its handle exists, and the grids' save
        ' handlers, which Mono can raise while the form is first shown, read the value dates.
        For Each picker In {DateTimePickerPDMvaluedate, DateTimePickerJDMvaluedate}
            picker.Handle.ToString()
        Next
        If paymentmethod = "" Then
            LabelHome_Click(LabelHome, EventArgs.Empty)
        Else
            LabelMD_Click(LabelMD, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' True when the user's role grants right ("v", "ae" or "ep") on area; an item without an area
    ''' is open to all. Admin holds no token and gets the Admin Setting area only.
    ''' </summary>
    Private Function Allowed(area As String, right As String) As Boolean
        If area = "" Then Return True
        If current_permission = "Admin" Then Return area = "AS"
        Return current_permission IsNot Nothing AndAlso current_permission.Contains("{CheckBox" & area & right & "}")
    End Function

    ''' <summary>
    ''' File Status: the MD log of the chosen payment method (Pending, then Generated), as a table in
    ''' WebBrowserMD. Nothing is shown before a method is chosen.
    ''' </summary>
    Private Sub LoadMD()
        Dim folders As New Dictionary(Of String, String) From {{"G", "log\md"}, {"J", "log\mdjom"}, {"M", "log\mdmgeb"}}
        Dim names As New Dictionary(Of String, String) From {{"G", "GIRO"}, {"J", "JomPAY"}, {"M", "MGeB Payment"}}
        Dim html As String = ""
        If folders.ContainsKey(paymentmethod) Then
            Dim lists As New List(Of String)
            Dim di As New DirectoryInfo(root & folders(paymentmethod))
            If di.Exists Then
                For Each fi In di.GetFiles("*.dat").OrderBy(Function(f) f.Name)
                    lists.AddRange(fr.ReadFile(fi.FullName))
                Next
            End If
            html = "<html><head><style>*{font-size:16px;font-family:Microsoft Sans Serif,Sans Serif,Arial}</style></head><body>"
            html &= "<table width='100%' cellpadding='3'><tr><td style='background-color:#333333;color:#fff' colspan='5'><b>File Status : " & names(paymentmethod) & "</b></td></tr></table><div>&nbsp;</div>"
            html &= "<table width='100%' border='1' cellpadding='3' bordercolor='black' cellspacing='0'>"
            Dim count As Integer = 0
            For Each rep In lists
                If rep = "" Then Continue For
                Dim fields = fr.ReadRecord(rep)
                Try
                    If count = 0 Then
                        html &= "<tr><td width='5%'><b>No.</b></td><td><b>Log Description</b></td><td width='10%'><b>Status</b></td><td width='15%'><b>Username</b></td><td width='20%'><b>Date and Time</b></td></tr>"
                    End If
                    html &= "<tr><td>" & count + 1 & "&nbsp;</td><td>" & fields("Log Description") & "&nbsp;</td><td>" & fields("Status") & "&nbsp;</td><td>" & fields("Username") & "&nbsp;</td><td>" & fields("Date and Time") & "&nbsp;</td></tr>"
                    count += 1
                Catch ex As Exception

                End Try
            Next
            If count = 0 Then
                html &= "<tr><td colspan='5'><b>No Record Found.</b></td></tr>"
            End If
            html &= "</table></body></html>"
        End If

        WebBrowserMD.Navigate("about:blank")
        WebBrowserMD.Document.OpenNew(False)
        WebBrowserMD.Document.Write(html)
        WebBrowserMD.Refresh()
    End Sub

    ''' <summary>
    ''' Reads the user's folder options for the three methods into the folderoption* globals and
    ''' the Folder Option panel, without the Click handlers that save them. No record gives the
    ''' defaults (prompt each time).
    ''' </summary>
    Private Sub LoadFO()
        enc_special = ""
        Dim options As New List(Of Dictionary(Of String, String))
        For Each file In {"folderoptions.crt", "folderoptionsjompay.crt", "folderoptionsmgeb.crt"}
            options.Add(fr.ReadRecord(fw.SeekRecord(root & "system\" & file, "Username", current_username)))
        Next
        folderoption_1 = If(options(0).ContainsKey("folderoption_1"), options(0)("folderoption_1"), "1")
        folderoption_1_path = If(options(0).ContainsKey("folderoption_1_path"), options(0)("folderoption_1_path"), Nothing)
        folderoptionjompay_1 = If(options(1).ContainsKey("folderoptionjompay_1"), options(1)("folderoptionjompay_1"), "1")
        folderoptionjompay_1_path = If(options(1).ContainsKey("folderoptionjompay_1_path"), options(1)("folderoptionjompay_1_path"), Nothing)
        folderoptionmgeb_1 = If(options(2).ContainsKey("folderoptionmgeb_1"), options(2)("folderoptionmgeb_1"), "1")
        folderoptionmgeb_1_path = If(options(2).ContainsKey("folderoptionmgeb_1_path"), options(2)("folderoptionmgeb_1_path"), Nothing)

        ShowFO(folderoption_1, folderoption_1_path, RadioButtonFO_giro1, RadioButtonFO_giro2, TextBox_giro, Button_giro)
        ShowFO(folderoptionjompay_1, folderoptionjompay_1_path, RadioButtonFO_jompay1, RadioButtonFO_jompay2, TextBox_jompay, Button_jompay)
        ShowFO(folderoptionmgeb_1, folderoptionmgeb_1_path, RadioButtonFO_mgeb1, RadioButtonFO_mgeb2, TextBox_mgeb, Button_mgeb)
    End Sub

    Private Sub ShowFO(folderoption As String, path As String, option1 As RadioButton, option2 As RadioButton, box As TextBox, browse As Button)
        option1.Checked = (folderoption = "1")
        option2.Checked = (folderoption <> "1")
        option2.Text = option2.Text.Replace("......", "") & If(folderoption = "1", "......", "")
        box.Text = path
        browse.Enabled = (folderoption <> "1")
    End Sub

    ''' <summary>
    ''' As LoadGridJFavourite, for the GIRO favourites: options_favourite maps each shown text to
    ''' its record line, for the grid's favourite column and ComboBoxPDMFavourite.
    ''' </summary>
    Public Sub LoadGridFavourite()
        enc_special = current_special
        Dim column1 As DataGridViewComboBoxColumn = DataGridViewPDM.Columns("favourite")
        Dim array As String() = fr.ReadFile(root & "system\" & current_username & "_favourite.crt")

        column1.Items.Clear()
        options_favourite.Clear()
        ComboBoxPDMFavourite.Items.Clear()
        column1.Items.Add("blank")
        ComboBoxPDMFavourite.Items.Add("blank")

        For Each line As String In array
            If line = "" Then Continue For
            Dim searchdic = fr.ReadRecord(line)
            Try
                Dim text = searchdic("TextBoxMFbn") & " - " & searchdic("TextBoxMFba") & " - " & searchdic("ComboBoxMFrbi")
                options_favourite.Add(text, line)
                column1.Items.Add(text)
                ComboBoxPDMFavourite.Items.Add(text)
            Catch ex As Exception

            End Try
        Next
        enc_special = ""
    End Sub

    ''' <summary>
    ''' Ends the session: the user's .pid goes first, so that the same user can log in again at
    ''' once; then the login screen comes back and this window closes.
    ''' </summary>
    Public Sub logout()
        If Not String.IsNullOrEmpty(current_username) Then File.Delete(root & "system\" & current_username & ".pid")
        current_username = ""
        current_password = ""
        current_permission = ""
        current_role = ""
        current_special = ""
        enc_special = ""
        paymentmethod = ""
        FormSession.Hide()
        FormMain.Show()
        ' Posted, as logout also runs inside Load, where Mono cannot close the form.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Private Sub LabelLogout_Click(sender As Object, e As EventArgs) Handles LabelLogout.Click
        logout()
    End Sub

    ''' <summary>
    ''' The login screen, the application's main form, is only hidden while this window is open; closing
    ''' this window other than by logout (which shows the login screen first) closes it too, which ends
    ''' the program.
    ''' </summary>
    Private Sub FormOperation_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Not FormMain.Visible Then FormMain.Close()
    End Sub

    ''' <summary>
    ''' The user's favourites are offered from the start (under Mono only once shown). Mono makes a
    ''' browser's window before its panel has one and moves it into the panel only if it is shown
    ''' with the panel; the File Status page starts hidden on the home page, so it is moved here.
    ''' </summary>
    Private Sub FormOperation_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LoadGridFavourite()
        LoadGridJFavourite()
        WebBrowserMD.Parent = Nothing
        WebBrowserMD.Parent = PanelMD
        ' Mono gives a FixedDialog window a fixed size, so the window manager does not maximize it; it
        ' gets the screen's working area, as maximized, which the anchored fields grow into (the GIRO
        ' form's text boxes are 0 wide at the design size).
        If WindowState = FormWindowState.Maximized Then Bounds = Screen.FromControl(Me).WorkingArea
    End Sub

    Private Sub FormOperation_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Timer1.Start()
    End Sub

    Private Sub FormOperation_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Timer1.Stop()
    End Sub

    Private Sub FormOperation_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If Not String.IsNullOrEmpty(current_username) Then
            current_logintime = Now
        End If
    End Sub

    ''' <summary>
    ''' Mono adds the new row of the bound MGeB grid to its table as soon as it is clicked, and on an
    ''' empty table a second one, and moves to column 0 of the next new row; the clicked cell, now in
    ''' a row of the table, is chosen again, where typing and pasting are meant to go, and the second,
    ''' empty row goes. Mono still shows a grid row without a table row below them.
    ''' </summary>
    Private Sub DataGridViewMDM_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMDM.CellMouseDown
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse DataGridViewMDM.CurrentCellAddress = New Point(e.ColumnIndex, e.RowIndex) Then Exit Sub
        DataGridViewMDM.CurrentCell = DataGridViewMDM.Rows(e.RowIndex).Cells(e.ColumnIndex)
        If MDMdt.Rows.Count = e.RowIndex + 2 AndAlso MDMdt.Rows(e.RowIndex + 1).ItemArray.All(AddressOf IsDBNull) Then MDMdt.Rows(e.RowIndex + 1).Delete()
    End Sub

    ''' <summary>
    ''' Mono begins the EditOnEnter edit of the GIRO and JomPAY grids on any cell made current, also
    ''' in a grid without focus (bound at the first show, rows loaded from a draft); Windows begins it
    ''' only in a focused grid, and ends it when the grid loses focus, as Mono does. Such an edit
    ''' ended later inside the next Rows.Clear, after the value date had changed or the draft was
    ''' generated, and CellEndEdit saved the grid again under that date (and at login, empty drafts).
    ''' </summary>
    Private Sub DataMakerGrid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewPDM.CellBeginEdit, DataGridViewJDM.CellBeginEdit
        e.Cancel = Not CType(sender, DataGridView).ContainsFocus
    End Sub

    ''' <summary>
    ''' Mono's check box cell draws and toggles only a Boolean or CheckState value, not its column's
    ''' TrueValue or FalseValue ("1", "0", which Windows commits), and commits a click as True or False;
    ''' a "1" or Select All's Integer 1 is drawn unticked and a click on it gives True again.
    ''' CheckState.Checked and Unchecked are 1 and 0, so the tick checks (= 1, = 0) read them on both,
    ''' and both draw and toggle them.
    ''' </summary>
    Private Sub TickGrid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPDM.CellValueChanged, DataGridViewJDM.CellValueChanged, DataGridViewMDM.CellValueChanged
        Dim cell = If(e.RowIndex < 0, Nothing, TryCast(CType(sender, DataGridView).Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell))
        If cell IsNot Nothing AndAlso (TypeOf cell.Value Is Boolean OrElse TypeOf cell.Value Is Integer) Then cell.Value = If(CBool(cell.Value), CheckState.Checked, CheckState.Unchecked)
    End Sub

End Class
