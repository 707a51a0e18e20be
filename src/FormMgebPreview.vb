' Checks payment rows shown in a grid against one of four payment formats, chosen by the
' payment-type text, and writes the rows to a CSV file. Each time the form is activated,
' ValidateValues rebuilds four public dictionaries keyed by grid row number, fills one format
' object per non-empty row, marks bad cells red and sets a pass or fail label. The generate button
' reads that label, and MDMgenerate runs only when the label does not say failed. MDMgenerate
' joins the CSV text from the dictionary that matches the payment type, takes a path from a save
' dialog or a configured folder, writes the file, logs, clears the source grid on FormOperation
' and closes. Generation uses whatever the last validation left in the dictionaries.
Imports System.IO
Public Class FormMgebPreview
    ''' <summary>
    ''' Each dictionary is keyed by the 1-based position of the row in the grid's DataTable. Empty
    ''' rows are skipped, so keys can have gaps: if only rows 1 and 3 hold values, the keys are 1
    ''' and 3.
    ''' </summary>
    Public dictt As New Dictionary(Of Integer, ObjMgebTT)()
    Public dicinhouse As New Dictionary(Of Integer, ObjMgebInHouse)()
    Public dicrentas As New Dictionary(Of Integer, ObjMgebRentas)()
    Public dicgiro As New Dictionary(Of Integer, ObjMgebGiro)()
    ''' <summary>
    ''' Closes the form with no file written and nothing logged.
    ''' </summary>
    Private Sub ButtonMDMCancel_Click(sender As Object, e As EventArgs) Handles ButtonMDMCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, so the dictionaries and colours are rebuilt
    ''' each time. Turning off sorting keeps display order equal to DataTable order, which
    ''' ValidateValues relies on when it colours Rows(cnt - 1).
    ''' </summary>
    Private Sub FormMgebPreview_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ValidateValues()
        For Each _col As DataGridViewColumn In DataGridViewMDM.Columns
            _col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridViewMDM.ScrollBars = ScrollBars.Both
    End Sub

    ''' <summary>
    ''' If the payment-type text matches none of the four strings exactly, no branch runs, and the
    ''' file name, data and count stay empty.
    ''' </summary>
    Private Sub MDMgenerate()
        Dim strdata As String = ""
        Dim cnt As Integer = 0
        Dim doc_path As String = ""
        Dim nowDate As String = Now.ToString("yyyyMMdd")
        Dim nowTime As String = Now.ToString("HHmmss")
        ' batch is the 8-digit date followed by the 6-digit time, a 14-character string also used
        ' inside the file name.
        Dim batch As String = nowDate + nowTime
        Dim msgstr As String = ""
        Dim filename As String = ""

        If TextBoxMGEBPaymentType.Text = "Telegraphic Transfer (TT)" Then
            ' The name is a prefix, the timestamp and the payment text, as in "TT-<14
            ' digits>-<payment>.csv"; the other branches differ only in prefix and dictionary.
            filename = "TT-" & nowDate & nowTime & "-" & TextBoxMGEBPayment.Text & ".csv"

            For Each row In dictt.Values
                ' Rows are joined with no separator, so any line break between records has to come
                ' from ToCSV itself.
                strdata = strdata + row.ToCSV
            Next
            cnt = dictt.Count
        ElseIf TextBoxMGEBPaymentType.Text = "INHOUSE" Then
            filename = "BT-" & nowDate & nowTime & "-" & TextBoxMGEBPayment.Text & ".csv"

            For Each row In dicinhouse.Values
                strdata = strdata + row.ToCSV
            Next
            cnt = dicinhouse.Count
        ElseIf TextBoxMGEBPaymentType.Text = "Rentas" Then
            filename = "RTGS-" & nowDate & nowTime & "-" & TextBoxMGEBPayment.Text & ".csv"

            For Each row In dicrentas.Values
                strdata = strdata + row.ToCSV
            Next
            cnt = dicrentas.Count
        ElseIf TextBoxMGEBPaymentType.Text = "GIRO" Then
            filename = "ACH-" & nowDate & nowTime & "-" & TextBoxMGEBPayment.Text & ".csv"

            For Each row In dicgiro.Values
                strdata = strdata + row.ToCSV
            Next
            cnt = dicgiro.Count
        End If


        ' An option value of "1" asks the user for a location. Any other value writes into the
        ' configured folder. Cancelling the dialog or answering No returns before anything is
        ' written or logged.
        If folderoptionmgeb_1 = "1" Then
            SaveFileDialogMizuho.FileName = filename
            msgstr = filename
            If SaveFileDialogMizuho.ShowDialog() = DialogResult.OK Then
                If MsgBox("Confirm to save the MGeB File as " & SaveFileDialogMizuho.FileName & "?", vbYesNo, "Generate MGeB File") = MsgBoxResult.No Then
                    Return
                Else
                    doc_path = SaveFileDialogMizuho.FileName
                End If
            Else
                Return
            End If
        Else
            If Directory.Exists(folderoptionmgeb_1_path) Then
                doc_path = folderoptionmgeb_1_path & "\"
                ' VB strings do not escape, so this tests for two literal backslashes. A
                ' configured "C:\out" becomes "C:\out\", while "C:\out\" becomes "C:\out\\" and is
                ' cut back to "C:\out\".
                If doc_path.EndsWith("\\") Then doc_path = doc_path.Substring(0, doc_path.Length - 1)
                doc_path = doc_path & filename
            Else
                log = "OP-0029 : Invalid path."
                MsgBox(log)
                logUAL()
                Return
            End If

        End If


        ' The file is opened in overwrite mode, so an existing file of the same name is replaced, not
        ' added to; the name's second-level timestamp keeps names distinct between runs.
        Dim sw As StreamWriter = New StreamWriter(doc_path, False)
        ' Trim drops leading and trailing whitespace, including a final line break from the last
        ' row, so the file ends without one.
        sw.Write(strdata.Trim)
        sw.Close()


        ' log and logstatus are set before the logging calls that follow, and the message box
        ' shows the same text.
        log = "OP-0032 : File converted successfully and saved as " + doc_path
        logstatus = "Generated"
        MsgBox(log)
        logUAL()
        logMDMGEB()
        logMDMGEBReport(TextBoxMGEBPayment.Text, filename, batch, cnt)
        ' Runs only after the write succeeds. DataSource is typed Object, so Rows is resolved at
        ' run time.
        FormOperation.DataGridViewMDM.DataSource.Rows.Clear()
        Me.Close()
    End Sub

    Private Sub ButtonMDMgenerate_Click(sender As Object, e As EventArgs) Handles ButtonMDMgenerate.Click
        ' The check compares the exact label text that ValidateValues sets, so both strings must
        ' change together.
        If Label2.Text = "MGeB Validation FAILED" Then
            MsgBox("MGeB validation failed. Correct the highlighted rows before generating the file.")
            Return
        End If
        MDMgenerate()
    End Sub

    ''' <summary>
    ''' Maps each non-empty grid row onto a fresh format object, runs its validate, colours failing
    ''' cells and collects all messages into the error box and label.
    ''' </summary>
    Public Sub ValidateValues()
        dictt = New Dictionary(Of Integer, ObjMgebTT)()
        dicinhouse = New Dictionary(Of Integer, ObjMgebInHouse)()
        dicrentas = New Dictionary(Of Integer, ObjMgebRentas)()
        dicgiro = New Dictionary(Of Integer, ObjMgebGiro)()

        Dim dt As DataTable = DataGridViewMDM.DataSource
        Dim msgstr1 As String = ""
        Dim isValueExists As Boolean = False
        Dim msgstr As String = ""
        Dim cnt As Integer = 0

        ' cnt counts every row, including empty ones, so it stays equal to the grid row index plus
        ' one.
        For Each dr As DataRow In dt.Rows
            isValueExists = False
            msgstr = ""
            cnt = cnt + 1
            For i = 0 To dt.Columns.Count - 1
                If IsNothing(dr(i)) Then dr(i) = ""
            Next

            ' A row counts as filled when any cell's text is non-empty; a DBNull cell's text is
            ' "", so null cells count as empty.
            For i As Integer = 0 To dt.Columns.Count - 1
                If dr(i).ToString <> "" Then
                    isValueExists = True
                    Exit For
                End If
            Next
            If isValueExists Then
                msgstr = ""

                Dim scnt As Integer = 0

                If TextBoxMGEBPaymentType.Text = "Telegraphic Transfer (TT)" Then
                    Dim objm As New ObjMgebTT
                    objm.init()
                    objm.line = cnt
                    Dim itemcount As Integer = objm.dic.Count
                    ' Fields in dic are keyed 1 to Count. Fields flagged systemauto take no grid
                    ' column, so scnt advances only for user fields. If field 1 is automatic and
                    ' fields 2 and 3 are not, they take columns 0 and 1. The grid needs at least
                    ' as many columns as there are non-automatic fields.
                    For idx = 1 To itemcount
                        If objm.dic.Item(idx).systemauto = True Then
                            Continue For
                        Else
                            objm.dic.Item(idx).value = dr(scnt).ToString
                            objm.dic.Item(idx).screencolumn = scnt
                            scnt = scnt + 1
                        End If
                    Next
                    ' validate returns message text, empty when the row passes, and sets the
                    ' iserror flags read next.
                    msgstr = objm.validate

                    Dim itemcolcount As Integer = objm.dic.Count
                    For idx1 = 1 To itemcolcount
                        If objm.dic.Item(idx1).iserror Then
                            ' The column recorded during mapping puts the red mark on the grid
                            ' cell the value came from.
                            DataGridViewMDM.Rows(cnt - 1).Cells(objm.dic.Item(idx1).screencolumn).Style.BackColor = Color.Red
                        End If
                    Next
                    ' cnt rises for every row, so each key is added once.
                    dictt.Add(cnt, objm)
                ElseIf TextBoxMGEBPaymentType.Text = "INHOUSE" Then
                    ' Same mapping, validation and colouring as the TT branch, using the in-house
                    ' format object.
                    Dim objm As New ObjMgebInHouse
                    objm.init()
                    objm.line = cnt
                    Dim itemcount As Integer = objm.dic.Count
                    For idx = 1 To itemcount
                        If objm.dic.Item(idx).systemauto = True Then
                            Continue For
                        Else
                            objm.dic.Item(idx).value = dr(scnt).ToString
                            objm.dic.Item(idx).screencolumn = scnt
                            scnt = scnt + 1
                        End If
                    Next
                    msgstr = objm.validate
                    Dim itemcolcount As Integer = objm.dic.Count
                    For idx1 = 1 To itemcolcount
                        If objm.dic.Item(idx1).iserror Then
                            DataGridViewMDM.Rows(cnt - 1).Cells(objm.dic.Item(idx1).screencolumn).Style.BackColor = Color.Red
                        End If
                    Next
                    dicinhouse.Add(cnt, objm)
                ElseIf TextBoxMGEBPaymentType.Text = "Rentas" Then
                    ' Same pattern as the TT branch, using the Rentas format object.
                    Dim objm As New ObjMgebRentas
                    objm.init()
                    objm.line = cnt
                    Dim itemcount As Integer = objm.dic.Count
                    For idx = 1 To itemcount
                        If objm.dic.Item(idx).systemauto = True Then
                            Continue For
                        Else
                            objm.dic.Item(idx).value = dr(scnt).ToString
                            objm.dic.Item(idx).screencolumn = scnt
                            scnt = scnt + 1
                        End If
                    Next
                    msgstr = objm.validate
                    Dim itemcolcount As Integer = objm.dic.Count
                    For idx1 = 1 To itemcolcount
                        If objm.dic.Item(idx1).iserror Then
                            DataGridViewMDM.Rows(cnt - 1).Cells(objm.dic.Item(idx1).screencolumn).Style.BackColor = Color.Red
                        End If
                    Next
                    dicrentas.Add(cnt, objm)
                ElseIf TextBoxMGEBPaymentType.Text = "GIRO" Then
                    ' Same pattern as the TT branch, using the GIRO format object.
                    Dim objm As New ObjMgebGiro
                    objm.init()
                    objm.line = cnt
                    Dim itemcount As Integer = objm.dic.Count
                    For idx = 1 To itemcount
                        If objm.dic.Item(idx).systemauto = True Then
                            Continue For
                        Else
                            objm.dic.Item(idx).value = dr(scnt).ToString
                            objm.dic.Item(idx).screencolumn = scnt
                            scnt = scnt + 1
                        End If
                    Next

                    msgstr = objm.validate
                    Dim itemcolcount As Integer = objm.dic.Count
                    For idx1 = 1 To itemcolcount
                        If objm.dic.Item(idx1).iserror Then
                            DataGridViewMDM.Rows(cnt - 1).Cells(objm.dic.Item(idx1).screencolumn).Style.BackColor = Color.Red
                        End If
                    Next
                    dicgiro.Add(cnt, objm)
                End If


            End If
            ' Messages from all rows are joined with nothing between them, so each validate result
            ' must carry its own separation.
            If msgstr <> "" Then
                msgstr1 = msgstr1 & msgstr
            End If
        Next

        ' The label text set here is the signal the generate button checks, and any message from
        ' any row marks the whole grid as failed.
        If msgstr1 <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = msgstr1
            Label2.Text = "MGeB Validation FAILED"
            Label2.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label2.Text = "MGeB Validation PASSED"
            Label2.ForeColor = Color.White
        End If
    End Sub

    Private Sub FormMgebPreview_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
