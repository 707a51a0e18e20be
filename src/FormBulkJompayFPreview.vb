' Shows rows meant to be saved as favourites in a grid, checks them again each time the form is
' activated, paints failing cells red and shows a pass or fail banner with one message per
' problem. The save button runs a stricter check that paints bad cells yellow and stops with one
' message per kind of error. If that check finds nothing, one prompt decides whether records
' already in the per-user favourite file are overwritten. Each row is then inserted or updated
' through fw, keyed by biller code, Ref-2 and Ref-1 joined together. Finally this form and p are
' closed.
Imports System.IO

Public Class FormBulkJompayFPreview
    ''' <summary>
    ''' The opener must set this before the save button is used, because a successful save ends by
    ''' closing it.
    ''' </summary>
    Public p As FormBulkJompayFavourite
    'Close form
    Private Sub ButtonJDMCPCancel_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPCancel.Click
        Me.Close()
    End Sub

    'Validate data
    Sub ValidateValues()
        ' c counts table rows from 1 for the messages, and c - 1 indexes grid rows, so the table's
        ' rows are taken to be in grid order.
        Dim dtt As DataTable = ModulePreviewValid.ToDataTable(DataGridViewJDMF)
        Dim data As String = ""
        Dim empty_flag As Boolean = False
        Dim temp_result As String
        Dim c As Integer = 0
        Dim regex1 = "[^a-zA-Z0-9/+@.,_-]" 'filter

        For Each r As DataRow In dtt.Rows
            empty_flag = False
            c = c + 1

            ' If any columns is nothing set empty string
            For index = 0 To 5 - 1
                ' Only columns 0 to 4 are normalised and tested below, which are the five fields
                ' that get validated.
                If IsNothing(r(index)) Then
                    r(index) = ""
                End If
            Next

            ' Check all columns in one row is whether empty
            For index = 0 To 5 - 1
                If r(index).ToString <> "" Then
                    empty_flag = True
                    Exit For
                End If
            Next

            ' A row with all five fields blank gets no checks and no messages. c still goes up for
            ' it, so later line numbers still match the grid.
            If empty_flag = True Then
                'Validate Biller Code
                temp_result = ModulePreviewValid.valid_string("Biller Code", r(0), 16, True)
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(0).Style.BackColor = Color.Red
                End If

                ' This runs even when valid_string has already flagged the biller code, so one
                ' cell can produce two messages on the same line.
                If Mod10(Trim(r(0))) = False Then
                    data = data & "Line " & c & ": Biller Code | Biller Code is invalid."
                    DataGridViewJDMF.Rows(c - 1).Cells(0).Style.BackColor = Color.Red
                End If

                'Validate Biller Code Name
                temp_result = ModulePreviewValid.valid_string("Biller Code Name", r(1), 17, False)
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(1).Style.BackColor = Color.Red
                End If

                'Validate Amount
                temp_result = ModulePreviewValid.valid_string("Amount", r(2), 11, True)
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(2).Style.BackColor = Color.Red
                End If

                'Validate Ref-1
                temp_result = ModulePreviewValid.valid_string("Ref-1", r(3), 20, True)
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(3).Style.BackColor = Color.Red
                End If

                'Validate Ref-2
                temp_result = ModulePreviewValid.valid_string("Ref-2", r(4), 30, False)
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(4).Style.BackColor = Color.Red
                End If

                'check numeric
                ' Validate Biller Code
                temp_result = ModulePreviewValid.valid_decimal("Biller Code", r(0))
                ' The biller code is checked a third time, as a number. Painting a cell red more
                ' than once has no further effect.
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(0).Style.BackColor = Color.Red
                End If

                'Validate Amount
                temp_result = ModulePreviewValid.valid_decimal("Amount", r(2))
                If temp_result <> "" Then
                    data = data & "Line " & c & ": " & temp_result
                    DataGridViewJDMF.Rows(c - 1).Cells(2).Style.BackColor = Color.Red
                End If

            End If

        Next

        ' A single message anywhere fails the whole grid. The messages are joined in row order,
        ' exactly as each check returned them.
        If data <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = data
            Label2.Text = "GIRO Validation FAILED"
            Label2.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label2.Text = "GIRO Validation PASSED"
            Label2.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus, so validation runs again each time.
    ''' ValidateValues only ever sets cells red, so red stays until the save handler paints rows
    ''' white.
    ''' </summary>
    Private Sub FormBulkJompayFPreview_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ValidateValues()

    End Sub

    Private Sub FormBulkJompayFPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Save flow: confirm, clear the caller's grid, validate every row, abort on any error, ask
    ''' once about overwriting, then write every row.
    ''' </summary>
    Private Sub ButtonJDMCPgenerate_Click(sender As Object, e As EventArgs) Handles ButtonJDMCPgenerate.Click
        'validation
        'validation for empty values,amount should be numeric
        If MsgBox("Confirm to save selected record(s) to your Favourite?", vbYesNo, "Add to Favourite") = vbNo Then
            Exit Sub
        End If

        Dim ee As String = ""
        Dim e_empty_bc As Boolean = False
        Dim e_invalid_bc As Boolean = False
        Dim e_empty_bn As Boolean = False
        Dim e_empty_amt As Boolean = False
        Dim e_empty_rrn As Boolean = False
        Dim e_empty_arn As Boolean = False
        Dim e_incorrect_comp As Boolean = False
        Dim e_incorrect_prod As Boolean = False

        Dim s As New List(Of String)
        Dim fix As String
        Dim pair As Integer

        ' This happens before validation, so the grid stays empty even when the save is aborted
        ' below.
        FormBulkJompayFavourite.DataGridViewJDMF.Rows.Clear()

        If DataGridViewJDMF.Rows.Count = 0 Then
            log = "OP-0020 : Blank form."
            Call logUAL()
            ee = ee & vbCrLf & log
        End If

        Dim getFav As Boolean = False
        Dim validMod10 As Boolean

        ' Each flag makes its error message appear only once, however many rows fail, while every
        ' failing cell is still painted yellow.
        For Each row As DataGridViewRow In DataGridViewJDMF.Rows
            If row.IsNewRow Then Continue For

            For Each cell In row.Cells
                cell.Style.BackColor = Color.White
            Next

            'Bcode validation
            If String.IsNullOrEmpty(Trim(row.Cells("jbcCP").Value)) Then
                If e_empty_bc = False Then
                    log = "OP-0021 : Invalid Biller Code."
                    Call logUAL()
                    e_empty_bc = True
                    ee = ee & vbCrLf & log
                End If
                row.Cells("jbcCP").Style.BackColor = Color.Yellow
            ElseIf Mod10(Trim(row.Cells("jbcCP").Value)) = False Then
                If e_empty_bc = False Then
                    log = "OP-0021 : Invalid Biller Code."
                    Call logUAL()
                    e_empty_bc = True
                    ee = ee & vbCrLf & log
                End If
                row.Cells("jbcCP").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(row.Cells("jamountCP").Value)) Or IsNumeric(row.Cells("jamountCP").Value) = False Then
                If e_empty_amt = False Then
                    log = "OP-0023 : Invalid Amount."
                    Call logUAL()
                    e_empty_amt = True
                    ee = ee & vbCrLf & log
                End If
                row.Cells("jamountCP").Style.BackColor = Color.Yellow
            End If

            If IsNumeric(row.Cells("jamountCP").Value) Then
                ' The allowed range is above 0 and up to 1,000,000. For example, 0 and 1000000.01
                ' are rejected, and 1000000 is accepted. This shares e_empty_amt with the empty or
                ' non-numeric case.
                If CDbl(row.Cells("jamountCP").Value) <= 0 Or CDbl(row.Cells("jamountCP").Value) > 1000000 Then 'not allow 0 amount
                    If e_empty_amt = False Then
                        log = "OP-0023 : Invalid Amount."
                        Call logUAL()
                        e_empty_amt = True
                        ee = ee & vbCrLf & log
                    End If
                    row.Cells("jamountCP").Style.BackColor = Color.Yellow
                End If
            End If

            ' Ref-1 is required. Ref-2 (jarnCP) and the biller name (jbnCP) may be blank and are
            ' turned into empty strings before use.
            If String.IsNullOrEmpty(Trim(row.Cells("jrrnCP").Value)) Then
                If e_empty_rrn = False Then
                    log = "OP-0025 : Invalid Ref-1"
                    Call logUAL()
                    e_empty_rrn = True
                    ee = ee & vbCrLf & log
                End If
                row.Cells("jrrnCP").Style.BackColor = Color.Yellow
            End If

            'findout duplicate records
            If row.Cells("jarnCP").Value Is Nothing = True Then
                row.Cells("jarnCP").Value = ""
            End If
            Try
                ' In-grid duplicates are keyed on biller code, Ref-2 and Ref-1, as the stored id is.
                ' The first occurrence is kept and each later one is painted yellow. A Nothing cell
                ' throws on ToString, and that row is left out of this check.
                If s.Contains(row.Cells("jbcCP").Value.ToString.Trim & row.Cells("jarnCP").Value.ToString.Trim & row.Cells("jrrnCP").Value.ToString.Trim) Then
                    getFav = True
                    For Each cell In row.Cells
                        cell.Style.BackColor = Color.Yellow
                    Next
                Else
                    s.Add(row.Cells("jbcCP").Value.ToString.Trim & row.Cells("jarnCP").Value.ToString.Trim & row.Cells("jrrnCP").Value.ToString.Trim)
                End If
            Catch ex As Exception
            End Try
        Next

        ' Any number of in-grid duplicates adds just one message.
        If getFav = True Then
            'filter duplicate record
            log = "OP-0030 : Duplicate Favourite Account."
            Call logUAL()
            ee = ee & vbCrLf & log
        End If

        ' ee starts with a line break whenever it is set. Any error stops the save here, before
        ' the favourite file is read or written.
        If String.IsNullOrEmpty(ee) = False Then
            MsgBox(ee)
            Exit Sub
        End If

        'check duplicates
        Dim fpath = root & "system\" & current_username & "_jfavourite.crt"

        ' The dictionary is reused: it is cleared and refilled for each row before that row is
        ' written.
        Dim fData As New Dictionary(Of String, String)
        Dim fKey As String = ""
        Dim replace As Boolean = False

        ' enc_special holds current_special only while the fw calls run and is emptied after the
        ' write loop.
        enc_special = current_special
        ' First pass: stop at the first row whose id is already in the file and ask once. The
        ' answer sets replace for every row, so there is no choice per record.
        For Each row As DataGridViewRow In DataGridViewJDMF.Rows
            If File.Exists(fpath) Then
                'find if the record is exists  
                If row.Cells("jarnCP").Value Is Nothing = True Then
                    row.Cells("jarnCP").Value = ""
                End If
                ' The id is the trimmed biller code, Ref-2 and Ref-1 joined with no separator. For
                ' example, "12345", "" and "ABC" give "12345ABC", the same form used for the
                ' in-grid duplicate check.
                fKey = fw.SeekRecord(fpath, "id", row.Cells("jbcCP").Value.ToString.Trim & row.Cells("jarnCP").Value.ToString.Trim & row.Cells("jrrnCP").Value.ToString.Trim)
                If String.IsNullOrEmpty(fKey) Then
                Else
                    'prompt for update
                    If MsgBox("Duplicate record(s) found, would you like to update all?", vbYesNo) = vbNo Then
                        Exit For
                    Else
                        replace = True
                        Exit For
                    End If
                End If
            End If
        Next

        ' Second pass writes each row and builds the same id again so it can find an existing
        ' record.
        For Each row As DataGridViewRow In DataGridViewJDMF.Rows
            If row.Cells("jbnCP").Value Is Nothing = True Then
                row.Cells("jbnCP").Value = ""
            End If
            If row.Cells("jarnCP").Value Is Nothing = True Then
                row.Cells("jarnCP").Value = ""
            End If

            fData.Clear()
            fData.Add("id", row.Cells("jbcCP").Value.ToString.Trim & row.Cells("jarnCP").Value.ToString.Trim & row.Cells("jrrnCP").Value.ToString.Trim)
            fData.Add("TextBoxJFbc", row.Cells("jbcCP").Value.ToString.Trim)
            fData.Add("TextBoxJFbn", row.Cells("jbnCP").Value.ToString.Trim)
            fData.Add("TextBoxJFamount", row.Cells("jamountCP").Value.ToString.Trim)
            fData.Add("TextBoxJFrrn", row.Cells("jrrnCP").Value.ToString.Trim)
            fData.Add("TextBoxJFarn", row.Cells("jarnCP").Value.ToString.Trim)

            ' File.Exists is checked for each row, so once the first insert creates the file,
            ' later rows are looked up in it.
            If File.Exists(fpath) Then
                'find if the record is exists  
                fKey = fw.SeekRecord(fpath, "id", row.Cells("jbcCP").Value.ToString.Trim & row.Cells("jarnCP").Value.ToString.Trim & row.Cells("jrrnCP").Value.ToString.Trim)
                If String.IsNullOrEmpty(fKey) Then
                    fw.InsertRecord(fpath, fData)
                Else
                    ' If replace is off, a matching record is left as it was and this row is
                    ' skipped without any message.
                    If replace Then
                        fw.UpdateRecord(fpath, fKey, fData)
                    End If
                End If
            Else
                fw.InsertRecord(fpath, fData) ' create and insert to file
            End If

        Next
        enc_special = ""

        ' This message is shown whether rows were inserted, updated or skipped.
        log = "OP-0034 : All the non-duplicated lines added as favourite. Click filter button to refresh the data."
        MsgBox(log)
        Call logUAL()
        Me.Close()
        ' p is closed together with this form, so both windows go away after a save.
        p.Close()
    End Sub
End Class
