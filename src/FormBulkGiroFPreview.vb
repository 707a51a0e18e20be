' Shows bulk GIRO favourite rows in a grid for review and then saves them to the current user's
' favourite file. Each time the form is activated, ValidateValues copies the grid into a
' DataTable, checks every non-blank row field by field, paints failing cells red and shows either
' the collected errors or a pass banner. The save button runs a second set of checks directly on
' the grid cells, marking failing cells yellow and logging each kind of error once, and stops with
' a message box if any check failed. Only then does it clear the parent form's grid, ask whether
' existing records may be overwritten, write each row through fw, and close both this form and p.
' The shared globals options_rbi, log, enc_special, root and current_username are read or set
' along the way.
Imports System.IO

Public Class FormBulkGiroFPreview

    ''' <summary>
    ''' Parent favourite form, which the opener must assign before the save button is used, because
    ''' the save handler clears its grid and closes it.
    ''' </summary>
    Public p As FormBulkGiroFavourite

    Private Sub ButtonPDMCPCancel_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The counter i is 1-based and each cell is coloured in grid row i - 1, so this relies on the
    ''' table holding the grid rows in the same order, one per grid row.
    ''' </summary>
    Public Sub ValidateValues()
        Dim dt As DataTable = ModulePreviewValid.ToDataTable(DataGridViewPDMF)
        Dim msg = ""
        Dim isvalid = False
        Dim valid_value As String
        ' i counts every table row, including blank ones that are skipped, so "Line n" in a
        ' message always points at the matching grid position.
        Dim i = 0, j As Integer

        For Each row As DataRow In dt.Rows
            ' Within each row, isvalid only means that the row has some content; it says nothing
            ' about whether the values pass.
            isvalid = False
            i += 1

            ' Cells in the first ten columns that are Nothing become empty strings before the text
            ' checks and the concatenation in the bank lookup.
            For j = 0 To 9
                If (IsNothing(row(j))) Then
                    row(j) = ""
                End If
            Next

            ' A row is checked only if at least one of its first ten columns has text; a fully
            ' blank row produces no messages at all.
            For j = 0 To 9
                If row(j).ToString() <> "" Then
                    isvalid = True
                    Exit For
                End If
            Next

            ' For each helper call, a non-empty return value counts as a failure; it is prefixed
            ' with "Line i: " and added to msg, and that column's cell turns red.
            If isvalid Then
                valid_value = valid_string("Beneficiary Name", row(0), 16, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(0).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Beneficiary Account", row(1), 17, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(1).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Amount", row(2), 11, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(2).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Receiving Bank ID", row(3), 11, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(3).Style.BackColor = Color.Red
                End If
                ' The bank lookup prepends "|" to each options_rbi value and searches for "|ID -
                ' ", so the ID must sit at the start of the value or straight after a "|". With
                ' the value "10 - A|12 - B" and an ID of 12, the search for "|12 - " succeeds,
                ' while an ID of 2 fails because "|2 - " never occurs.
                Dim isvalid_rbidValue = False
                For Each key0 As String In options_rbi.Keys
                    If ("|" & options_rbi(key0)).Contains("|" & row(3) & " - ") Then
                        isvalid_rbidValue = True
                    End If
                Next
                ' A bank ID cell can collect both a length message and this lookup message; in
                ' that case it is simply painted red a second time.
                If isvalid_rbidValue = False Then
                    msg &= "Line " & i & ": " & "Receiving Bank ID | Receiving Bank ID is invalid."
                    DataGridViewPDMF.Rows(i - 1).Cells(3).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Recipient Other Payment Details", row(4), 20, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(4).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Recipient Reference", row(5), 20, True)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(5).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("New IC", row(6), 12, False)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(6).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Old IC", row(7), 8, False)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(7).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Business Registration No.", row(8), 20, False)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(8).Style.BackColor = Color.Red
                End If
                valid_value = valid_string("Police ID / Army ID / Passport No.", row(9), 20, False)
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(9).Style.BackColor = Color.Red
                End If
                ' The numeric checks run after the length checks, so one account, amount or bank
                ' ID cell can report two separate messages.
                valid_value = valid_decimal("Beneficiary Account", row(1))
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(1).Style.BackColor = Color.Red
                End If
                valid_value = valid_decimal("Amount", row(2))
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(2).Style.BackColor = Color.Red
                End If
                valid_value = valid_decimal("Receiving Bank ID", row(3))
                If valid_value <> "" Then
                    msg &= "Line " & i & ": " & valid_value
                    DataGridViewPDMF.Rows(i - 1).Cells(3).Style.BackColor = Color.Red
                End If
            End If
        Next
        ' msg is local and rebuilt on every run, but red cell colours are not cleared here; only
        ' the save handler resets cell colours to white.
        If msg <> "" Then
            TextBoxError.Visible = True
            TextBoxError.Text = msg
            Label1.Text = "GIRO Validation FAILED"
            Label1.ForeColor = Color.Red
        Else
            TextBoxError.Visible = False
            Label1.Text = "GIRO Validation PASSED"
            Label1.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, for example after a message box closes, so
    ''' validation reruns and the error box shows the current grid state.
    ''' </summary>
    Private Sub FormBulkGiroFPreview_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ValidateValues()
    End Sub

    Private Sub FormBulkGiroFPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Steps: confirm the save, check every grid row, stop if anything failed, then look for
    ''' existing records in the user's file and insert or update each row.
    ''' </summary>
    Private Sub ButtonPDMCPgenerate_Click(sender As Object, e As EventArgs) Handles ButtonPDMCPgenerate.Click
        If MsgBox("Confirm to save selected record(s) to your Favourite?", MsgBoxStyle.YesNo, "Add to Favourite") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' msgv gets one line per kind of error. The contains_ flags make each kind logged and
        ' reported only once, while the failing cells in every row still turn yellow.
        Dim msgv = ""
        Dim contains_bn = False
        Dim contains_ba = False
        Dim contains_amount = False
        Dim contains_rbi = False
        Dim contains_pd = False
        Dim contains_rr = False
        Dim contains_nic = False
        Dim contains_oic = False

        ' An empty grid adds the blank-form message, which later stops the save before anything is
        ' written.
        If DataGridViewPDMF.Rows.Count = 0 Then
            log = "BGFP-0020 : Blank form."
            logUAL()
            msgv &= vbCrLf & log
        End If

        Dim donegen As New List(Of String)
        Dim hasDuplicate = False

        ' Every cell is first reset to white, clearing red or yellow left by earlier runs. DBNull
        ' values become "" so that the Trim and ToString calls below work on them.
        For Each dgvrows As DataGridViewRow In DataGridViewPDMF.Rows
            For Each cell In dgvrows.Cells
                cell.Style.BackColor = Color.White
                If cell.Value Is DBNull.Value Then
                    cell.Value = ""
                End If
            Next

            ' VB's Trim returns "" for Nothing, so a missing value counts as blank here.
            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cpbn").Value)) Then
                If Not contains_bn Then
                    log = "BGFP-0021 : Invalid Beneficiary Name."
                    logUAL()
                    contains_bn = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cpbn").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cpba").Value)) Then
                If Not contains_ba Then
                    log = "BGFP-0022 : Invalid Beneficiary Account."
                    logUAL()
                    contains_ba = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cpba").Style.BackColor = Color.Yellow
            End If

            ' Amount fails when it is blank or not numeric. It shares contains_amount with the
            ' positive check below, so only one Amount message appears.
            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cpamount").Value)) Or Not IsNumeric(dgvrows.Cells("cpamount").Value) Then
                If Not contains_amount Then
                    log = "BGFP-0023 : Invalid Amount."
                    logUAL()
                    contains_amount = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cpamount").Style.BackColor = Color.Yellow
            End If

            ' A numeric amount must also be greater than zero: "0" or "-5" is marked yellow, while
            ' "12.50" passes.
            If IsNumeric(dgvrows.Cells("cpamount").Value) Then
                If CDbl(dgvrows.Cells("cpamount").Value) <= 0 Then
                    If Not contains_amount Then
                        log = "BGFP-0023 : Invalid Amount."
                        logUAL()
                        contains_amount = True
                        msgv &= vbCrLf & log
                    End If
                    dgvrows.Cells("cpamount").Style.BackColor = Color.Yellow
                End If
            End If

            ' Uses the same anchored options_rbi lookup as ValidateValues; a blank ID or one that
            ' matches no entry fails.
            Dim rbi_found = False
            For Each key0 As String In options_rbi.Keys
                If ("|" & options_rbi(key0)).Contains("|" & dgvrows.Cells("cprbi").Value & " - ") Then
                    rbi_found = True
                End If
            Next
            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cprbi").Value)) Or Not rbi_found Then
                If Not contains_rbi Then
                    log = "BGFP-0024 : Invalid Receiving Bank ID."
                    logUAL()
                    contains_rbi = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cprbi").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cppd").Value)) Then
                If Not contains_pd Then
                    log = "BGFP-0025 : Invalid Recipient Other Payment Details."
                    logUAL()
                    contains_pd = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cppd").Style.BackColor = Color.Yellow
            End If

            If String.IsNullOrEmpty(Trim(dgvrows.Cells("cprr").Value)) Then
                If Not contains_rr Then
                    log = "BGFP-0026 : Invalid Recipient Reference."
                    logUAL()
                    contains_rr = True
                    msgv &= vbCrLf & log
                End If
                dgvrows.Cells("cprr").Style.BackColor = Color.Yellow
            End If

            ' New IC is optional. When present, its dashes are stripped and the result is written
            ' back into the cell, so the saved value has no dashes. The result must then be
            ' exactly 12 characters: "123456-78-9012" becomes "123456789012" and passes, while
            ' "12345-678" becomes 8 characters and fails.
            If Not String.IsNullOrEmpty(dgvrows.Cells("cpnic").Value) Then
                dgvrows.Cells("cpnic").Value = dgvrows.Cells("cpnic").Value.ToString().Replace("-", "")
                If Not dgvrows.Cells("cpnic").Value.ToString().Length = 12 Then
                    If Not contains_nic Then
                        log = "BGFP-0027 : Invalid New IC length (Correct Format should be 801231051212)."
                        logUAL()
                        contains_nic = True
                        msgv &= vbCrLf & log
                    End If
                    dgvrows.Cells("cpnic").Style.BackColor = Color.Yellow
                End If
            End If

            ' Old IC is optional too; this check only enforces a minimum of 7 characters on
            ' non-empty values.
            If Not String.IsNullOrEmpty(dgvrows.Cells("cpoic").Value) Then
                If dgvrows.Cells("cpoic").Value.ToString().Length < 7 Then
                    If Not contains_oic Then
                        log = "BGFP-0028 : Invalid Old IC length."
                        logUAL()
                        contains_oic = True
                        msgv &= vbCrLf & log
                    End If
                    dgvrows.Cells("cpoic").Style.BackColor = Color.Yellow
                End If
            End If

            ' The duplicate key is the trimmed name, account and bank ID joined without a
            ' separator. The first row with a key is kept unmarked, and every later row with the
            ' same key is painted yellow in full. An exception while building the key is
            ' swallowed, which leaves that row out of the duplicate check.
            Try
                If donegen.Contains(dgvrows.Cells("cpbn").Value.ToString().Trim() + dgvrows.Cells("cpba").Value.ToString().Trim() + dgvrows.Cells("cprbi").Value.ToString().Trim()) Then
                    hasDuplicate = True
                    For Each cell In dgvrows.Cells
                        cell.Style.BackColor = Color.Yellow
                    Next
                Else
                    donegen.Add(dgvrows.Cells("cpbn").Value.ToString().Trim() + dgvrows.Cells("cpba").Value.ToString().Trim() + dgvrows.Cells("cprbi").Value.ToString().Trim())
                End If
            Catch ex As Exception

            End Try

        Next

        ' Duplicates are reported once, after all rows have been scanned.
        If hasDuplicate Then
            log = "BGFP-0030 : Duplicate Favourite Account."
            logUAL()
            msgv &= vbCrLf & log
        End If

        ' Any collected message stops the save here, before the parent grid is cleared or the file
        ' is touched.
        If Not String.IsNullOrEmpty(msgv) Then
            MsgBox(msgv)
            Exit Sub
        End If

        ' The grid on the parent favourite form is cleared only once the checks above pass.
        p.DataGridViewPDMF.Rows.Clear()

        ' Each user has a separate favourite file, named after current_username, in the system
        ' folder under root.
        Dim dbPath As String = root & "system\" & current_username & "_favourite.crt"

        Dim allData As New Dictionary(Of String, String)
        Dim idSeek = ""
        Dim needAgree = False

        ' enc_special holds current_special for the fw calls below and is emptied again once all
        ' rows are written.
        enc_special = current_special

        ' Pre-scan that finds the first grid row whose key already exists in the file and asks
        ' once about updating. Yes sets needAgree; No leaves it False, so existing records are
        ' skipped but new rows are still inserted. If the file is missing or no key matches, the
        ' user is not asked.
        For Each dgvrow As DataGridViewRow In DataGridViewPDMF.Rows
            If File.Exists(dbPath) Then
                idSeek = fw.SeekRecord(dbPath, "id", dgvrow.Cells("cpbn").Value.ToString().Trim() + dgvrow.Cells("cpba").Value.ToString().Trim() + dgvrow.Cells("cprbi").Value.ToString().Trim())
                If String.IsNullOrEmpty(idSeek) Then
                    Continue For
                Else
                    If MsgBox("Duplicate record(s) found, would you like to update all?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit For
                    Else
                        needAgree = True
                        Exit For
                    End If
                End If
            End If
        Next

        ' allData is cleared on each pass because Dictionary.Add throws when a key already exists.
        ' Its keys are named after the favourite form's input controls.
        For Each dgvrow As DataGridViewRow In DataGridViewPDMF.Rows
            allData.Clear()

            ' The id uses the same concatenation as the duplicate check and SeekRecord, so a
            ' record is found again by name, account and bank ID.
            allData.Add("id", dgvrow.Cells("cpbn").Value.ToString().Trim() + dgvrow.Cells("cpba").Value.ToString().Trim() + dgvrow.Cells("cprbi").Value.ToString().Trim())
            allData.Add("TextBoxMFbn", dgvrow.Cells("cpbn").Value.ToString().Trim())
            allData.Add("TextBoxMFba", dgvrow.Cells("cpba").Value.ToString().Trim())
            allData.Add("TextBoxMFamount", dgvrow.Cells("cpamount").Value.ToString().Trim())

            '--- rbi key(as code) : (display as name) ---
            Dim rbi_key = ""
            ' The full options_rbi entry is saved, not the typed ID. If several entries match, the
            ' last one wins. A row whose ID matches no entry is rejected before this point.
            For Each key0 As String In options_rbi.Keys
                If ("|" & options_rbi(key0)).Contains("|" & dgvrow.Cells("cprbi").Value & " - ") Then
                    rbi_key = options_rbi(key0)
                End If
            Next
            allData.Add("ComboBoxMFrbi", rbi_key)

            allData.Add("TextBoxMFpd", dgvrow.Cells("cppd").Value.ToString().Trim())
            allData.Add("TextBoxMFrr", dgvrow.Cells("cprr").Value.ToString().Trim())
            ' The optional ID columns may still hold Nothing; those values are stored as empty
            ' strings rather than read with ToString.
            If dgvrow.Cells("cpnic").Value Is Nothing Then
                allData.Add("TextBoxMFnic", "")
            Else
                allData.Add("TextBoxMFnic", dgvrow.Cells("cpnic").Value.ToString().Trim())
            End If
            If dgvrow.Cells("cpoic").Value Is Nothing Then
                allData.Add("TextBoxMFoic", "")
            Else
                allData.Add("TextBoxMFoic", dgvrow.Cells("cpoic").Value.ToString().Trim())
            End If
            If dgvrow.Cells("cpbrn").Value Is Nothing Then
                allData.Add("TextBoxMFbrn", "")
            Else
                allData.Add("TextBoxMFbrn", dgvrow.Cells("cpbrn").Value.ToString().Trim())
            End If
            If dgvrow.Cells("cppn").Value Is Nothing Then
                allData.Add("TextBoxMFpn", "")
            Else
                allData.Add("TextBoxMFpn", dgvrow.Cells("cppn").Value.ToString().Trim())
            End If

            ' For each row: insert it when its id is not found, update it only if the user agreed,
            ' and otherwise leave the stored record untouched. When the file does not exist,
            ' InsertRecord is called directly.
            If File.Exists(dbPath) Then
                idSeek = fw.SeekRecord(dbPath, "id", dgvrow.Cells("cpbn").Value.ToString().Trim() + dgvrow.Cells("cpba").Value.ToString().Trim() + dgvrow.Cells("cprbi").Value.ToString().Trim())
                If String.IsNullOrEmpty(idSeek) Then
                    fw.InsertRecord(dbPath, allData)
                Else
                    If needAgree Then
                        fw.UpdateRecord(dbPath, idSeek, allData)
                    End If

                End If
            Else
                fw.InsertRecord(dbPath, allData)
            End If
        Next

        enc_special = ""

        ' The message is shown first and then logged. This form closes before the parent p, whose
        ' grid was already cleared above.
        log = "BGFP-0034 : All the non-duplicated lines added as favourite. Click filter button to refresh the data."
        MsgBox(log)
        logUAL()

        Me.Close()
        p.Close()
    End Sub
End Class
