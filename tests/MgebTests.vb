''' <summary>
''' Drives the MGeB in-house flow end to end. Pasted rows are previewed, validated and generated to
''' CSV, then reported, viewed and copied back into the grid. Ticked rows become favourites that are
''' filled, edited, bulk-pasted and deleted. StartInHouse logs in and picks INHOUSE, Lines builds
''' the tab-separated rows, and Paste and Table put data into the grid and read it back. Modal forms
''' are driven by handlers queued on Dialogs in the order the forms open, and each handler raises
''' OnActivated before reading or pressing anything.
''' </summary>
<Collection("UI")>
Public Class MgebTests

    ''' <summary>An MGeB maker logged in with the in-house payment type chosen.</summary>
    Private Shared Function StartInHouse(permission As String) As String
        ' Returns the fresh folder. The permission string is given to the Mgeb role before login,
        ' so it governs what the panels allow this user.
        Dim dir = Fresh("mo", "mo123456", "Mgeb")
        SeedRole("Mgeb", permission)
        Login("mo", "mo123456")
        Press(Main().LabelMgebDM)
        ' Choosing the payment type builds the grid columns that the rows from Lines are pasted
        ' into.
        Main().ComboBoxMGEBPaymentType.SelectedItem = "INHOUSE"
        Return dir
    End Function

    ''' <summary>In-house rows of "name|amount|account" as copied from a sheet, from Template Name on.</summary>
    Private Shared Function Lines(ParamArray rows As String()) As String()
        ' Each row is split on "|" into name, amount and account. For example,
        ' "ALI|100.5|1122334455" gives TPL, 1234567890, MYR, 100.5, today's date as ddMMyyyy,
        ' seven empty fields, 1122334455, ALI, INV 1, four empty fields and 1. A row with fewer
        ' than two "|" throws on the index. The amount passes through unformatted, so the maker's
        ' own amount correction is what gets tested.
        Return rows.Select(Function(r) "TPL" & vbTab & "1234567890" & vbTab & "MYR" & vbTab & r.Split("|"c)(1) & vbTab & Now.ToString("ddMMyyyy") & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & r.Split("|"c)(2) & vbTab & r.Split("|"c)(0) & vbTab & "INV 1" & vbTab & vbTab & vbTab & vbTab & vbTab & "1").ToArray()
    End Function

    ''' <summary>Pastes in-house rows into the data maker at Template Name, the first column shown.</summary>
    Private Shared Sub Paste(ParamArray rows As String())
        Harness.Paste(Main().DataGridViewMDM, 3, Lines(rows))
    End Sub

    Private Shared Function Table() As DataTable
        ' The grid is bound to a DataTable, so tests read and set values by column name through
        ' this table rather than through grid cells.
        Return CType(Main().DataGridViewMDM.DataSource, DataTable)
    End Function

    <Fact>
    Public Sub PastedRowsArePreviewedGeneratedReportedViewedAndCopiedBack()
        OnUI(Sub()
                 Dim dir = StartInHouse("{CheckBoxMDMv}{CheckBoxRv}{CheckBoxRep}")
                 ' SALARY is the text that the report page and its PDF are later checked for.
                 Main().TextBoxMGEBPayment.Text = "SALARY"
                 Paste("ALI|100.5|1122334455", "BALA|20.00|2233445566")
                 Assert.Equal(2, Table().Rows.Count)
                 ' Queued before the preview click, this handler runs on the preview form. It
                 ' asserts a pass, using the error box text as the failure message, then queues
                 ' the CSV path and generates.
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormMgebPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.True("MGeB Validation PASSED" = preview.Label2.Text, preview.TextBoxError.Text)
                                     Files.Enqueue(dir & "BT-1-SALARY.csv")
                                     preview.ButtonMDMgenerate.PerformClick()
                                 End Sub)
                 Main().ButtonMDMpreview.PerformClick()
                 ' The 100.5 pasted for ALI is corrected, so a message says so and the file below
                 ' holds 100.50.
                 Assert.Contains("Amount has been auto-corrected", Messages)
                 Assert.Equal("OP-0032 : File converted successfully and saved as " & dir & "BT-1-SALARY.csv", Messages.Last())
                 Dim lines = File.ReadAllLines(dir & "BT-1-SALARY.csv")
                 ' Two lines, one per pasted row, and the first line is already data, so the file
                 ' has no header line.
                 Assert.Equal(2, lines.Length)
                 Assert.StartsWith("""69001000"",""INHOUSE"",""TPL"",""1234567890"",""MYR"",""100.50""", lines(0))
                 ' Generating a file empties the grid.
                 Assert.Equal(0, Table().Rows.Count)

                 Press(Main().LabelR)
                 Main().TabControlR.SelectedTab = Main().TabPageRM
                 ' The RM tab's filter fills WebBrowserR, which both exports below then read.
                 Main().ButtonRMfilter.PerformClick()
                 Assert.Contains("SALARY", PageText(Main().WebBrowserR))
                 Files.Enqueue(dir & "report.pdf")
                 Main().ButtonRpdf.PerformClick()
                 Assert.Contains("SALARY", PdfText(dir & "report.pdf"))
                 Files.Enqueue(dir & "report.xls")
                 Main().ButtonRexcel.PerformClick()
                 ' The Excel export is the browser's HTML written unchanged, so the file text
                 ' equals DocumentText.
                 Assert.Equal(Main().WebBrowserR.DocumentText, File.ReadAllText(dir & "report.xls"))

                 Press(Main().LabelMgebFV)
                 Files.Enqueue(dir & "BT-1-SALARY.csv")
                 ' Browsing the generated CSV lists its rows, and printing writes a CSV whose
                 ' header row holds quoted column titles.
                 Main().ButtonMgebFVBrowse.PerformClick()
                 Assert.Contains("BALA", PageText(Main().WebBrowserMgebFV))
                 Files.Enqueue(dir & "view.csv")
                 Main().ButtonMgebFVPrint.PerformClick()
                 Assert.Contains("""Beneficiary Name"",", File.ReadAllText(dir & "view.csv"))

                 Press(Main().LabelMgebDM)
                 Files.Enqueue(dir & "BT-1-SALARY.csv")
                 ' Copying the generated file back refills the grid with its rows in file order.
                 Main().ButtonMGEBCopy.PerformClick()
                 Assert.Equal({"ALI", "BALA"}, Table().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Beneficiary Name *"))))
                 ' Generated again over the same file, which then holds only this batch.
                 Paste("ALI|100.5|1122334455", "BALA|20.00|2233445566")
                 Dialogs.Enqueue(Sub(f)
                                     Raise(f, "OnActivated", EventArgs.Empty)
                                     Files.Enqueue(dir & "BT-1-SALARY.csv")
                                     CType(f, FormMgebPreview).ButtonMDMgenerate.PerformClick()
                                 End Sub)
                 Main().ButtonMDMpreview.PerformClick()
                 Assert.Equal(2, File.ReadAllLines(dir & "BT-1-SALARY.csv").Length)
                 ' The same content under a TT- name is refused by the copy, so the refusal rests
                 ' on the file name and not on the rows.
                 File.Copy(dir & "BT-1-SALARY.csv", dir & "TT-1-SALARY.csv")
                 Files.Enqueue(dir & "TT-1-SALARY.csv")
                 Main().ButtonMGEBCopy.PerformClick()
                 Assert.Equal("OP0051:File prefix is not starts with 'INHOUSE'", Messages.Last())
             End Sub)
    End Sub
    <Fact>
    Public Sub TickedRowsBecomeFavouritesThatAreListedFilledEditedAndDeleted()
        OnUI(Sub()
                 StartInHouse("{CheckBoxMDMv}{CheckBoxMFMv}{CheckBoxMFMae}{CheckBoxMFae}")
                 Paste("ALI|100.50|1122334455", "BALA|20.00|2233445566")
                 ' This preview is only cancelled, so no file is written and both rows stay in the
                 ' grid for ticking.
                 Dialogs.Enqueue(Sub(f) CType(f, FormMgebPreview).ButtonMDMCancel.PerformClick())
                 Main().ButtonMDMpreview.PerformClick()
                 ' The new-row placeholder is skipped because it is not a data row.
                 For Each row In Main().DataGridViewMDM.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow)
                     row.Cells("mdmcheckbox").Value = 1
                 Next
                 Main().ButtonMDMAddFavourite.PerformClick()
                 Assert.Equal("OP-0034 : All the non-duplicated lines added as favourite.", Messages.Last())
                 ' Each favourite id joins 69001000, the debit account, the name and the
                 ' beneficiary account: 69001000 + 1234567890 + ALI + 1122334455.
                 Assert.Equal({"690010001234567890ALI1122334455", "690010001234567890BALA2233445566"}, Records("system\mo_InHouse_mgebfavourite.crt").Select(Function(r) r("id")))

                 Dim grid = Main().DataGridViewMDM
                 ' Picking the ALI favourite in the second row overwrites that row's fields with
                 ' ALI's, as the next assertion checks.
                 grid.CurrentCell = grid.Rows(1).Cells("mdmfavourite")
                 grid.BeginEdit(True)
                 CType(grid.EditingControl, ComboBox).SelectedItem = "1234567890 - ALI - 1122334455"
                 Assert.Equal("ALI", Table().Rows(1)("Beneficiary Name *"))
                 ' Switching to GIRO and back empties the table. The favourite picked next in the
                 ' new row therefore becomes the only row.
                 Main().ComboBoxMGEBPaymentType.SelectedItem = "GIRO"
                 Main().ComboBoxMGEBPaymentType.SelectedItem = "INHOUSE"
                 ClickCell(grid, grid.Columns("mdmfavourite").Index, grid.NewRowIndex)
                 grid.BeginEdit(True)
                 CType(grid.EditingControl, ComboBox).SelectedItem = "1234567890 - ALI - 1122334455"
                 Assert.Equal({"ALI"}, Table().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Beneficiary Name *"))))
                 ' The row filled from a favourite must pass validation, and the handler cancels
                 ' so that nothing is written.
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormMgebPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.True("MGeB Validation PASSED" = preview.Label2.Text, preview.TextBoxError.Text)
                                     preview.ButtonMDMCancel.PerformClick()
                                 End Sub)
                 Assert.True(Main().ButtonMDMpreview.Enabled)
                 Main().ButtonMDMpreview.PerformClick()
                 ' An empty queue shows that the preview form opened and consumed the handler.
                 Assert.Empty(Dialogs)

                 Press(Main().LabelMgebF)
                 ' Index 1 of the payment type list shows the favourites saved above.
                 Main().ComboBoxMGEBFPaymentType.SelectedIndex = 1
                 Assert.Contains("BALA", PageText(Main().WebBrowserMGEBF))
                 Main().TextBoxMGEBFbn.Text = "ali"
                 Main().ButtonMGEBFFilter.PerformClick()
                 ' The name filter drops BALA, and clearing it restores the full list before the
                 ' edit.
                 Assert.DoesNotContain("BALA", PageText(Main().WebBrowserMGEBF))
                 Main().TextBoxMGEBFbn.Text = ""
                 Main().ButtonMGEBFFilter.PerformClick()

                 Dialogs.Enqueue(Sub(f)
                                     Dim edit = CType(f, FormMgebFavourite)
                                     ' Changes the first favourite's payment reference in the edit
                                     ' form's table before saving.
                                     CType(edit.DataGridView1.DataSource, DataTable).Rows(0)("Payment Reference *") = "INV 2"
                                     edit.ButtonSave.PerformClick()
                                 End Sub)
                 ' Element ids end in a 1-based list position, so updatemgebfavourite1 edits the
                 ' first favourite listed.
                 ClickElement(Main().WebBrowserMGEBF, "updatemgebfavourite1")
                 Assert.Equal("MF-0011 : Successfully saved as Favourite.", Messages.Last())
                 ' The edit lands in field 69 of the first record in the user's in-house favourite
                 ' file.
                 Assert.Equal("INV 2", Records("system\mo_InHouse_mgebfavourite.crt")(0)("69"))

                 ' BALA is second in the list, so deleting item 2 removes it.
                 ClickElement(Main().WebBrowserMGEBF, "deletemgebfavourite2")
                 Assert.Equal("Favourite successfully deleted.", Messages.Last())
                 Assert.DoesNotContain("BALA", PageText(Main().WebBrowserMGEBF))
                 ' Select-all followed by the unnumbered delete removes every remaining favourite,
                 ' leaving the file with no records.
                 ClickElement(Main().WebBrowserMGEBF, "checkboxselectall")
                 ClickElement(Main().WebBrowserMGEBF, "deletemgebfavourite")
                 Assert.Empty(Records("system\mo_InHouse_mgebfavourite.crt"))
                 Assert.Contains("No Record Found.", PageText(Main().WebBrowserMGEBF))
             End Sub)
    End Sub
    <Fact>
    Public Sub FavouritesArePastedInBulk()
        OnUI(Sub()
                 StartInHouse("{CheckBoxMDMv}{CheckBoxMFMv}{CheckBoxMFMae}{CheckBoxMFae}")
                 Press(Main().LabelMgebF)
                 Main().ComboBoxMGEBFPaymentType.SelectedIndex = 1
                 ' Two forms open in turn. First the bulk form, whose handler pastes two rows at
                 ' column 1 and previews. Then the bulk preview, whose handler generates.
                 Dialogs.Enqueue(Sub(f)
                                     Dim bulk = CType(f, FormBulkMgebFavourite)
                                     Raise(bulk, "OnActivated", EventArgs.Empty)
                                     Harness.Paste(bulk.DataGridViewMDM, 1, Lines("ALI|100|1122334455", "BALA|20.5|2233445566"))
                                     ' The timer's tick is raised by hand so its handler runs
                                     ' before preview is pressed.
                                     Raise(bulk.Timer1, "OnTick", EventArgs.Empty)
                                     bulk.ButtonMDMFpreview.PerformClick()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormBulkMgebPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.True("MGeB Validation PASSED" = preview.Label1.Text, preview.TextBoxError.Text)
                                     preview.ButtonPDMCPgenerate.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserMGEBF, "addmgebfavouriteinbulk")
                 Assert.StartsWith("OP-0034", Messages.Last())
                 ' Field 6 holds the amount with two decimals: 100 becomes 100.00 and 20.5 becomes
                 ' 20.50.
                 Assert.Equal({"100.00", "20.50"}, Records("system\mo_InHouse_mgebfavourite.crt").Select(Function(r) r("6")))
                 ' Pasted again with a new amount: found in the file, and updated once the user agrees.
                 Dialogs.Enqueue(Sub(f)
                                     Dim bulk = CType(f, FormBulkMgebFavourite)
                                     Raise(bulk, "OnActivated", EventArgs.Empty)
                                     Harness.Paste(bulk.DataGridViewMDM, 1, Lines("ALI|300|1122334455"))
                                     Raise(bulk.Timer1, "OnTick", EventArgs.Empty)
                                     bulk.ButtonMDMFpreview.PerformClick()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Raise(f, "OnActivated", EventArgs.Empty)
                                     CType(f, FormBulkMgebPreview).ButtonPDMCPgenerate.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserMGEBF, "addmgebfavouriteinbulk")
                 ' ALI already exists with another amount, so the duplicate question is asked.
                 ' ALI's record then takes 300.00 while BALA keeps 20.50.
                 Assert.Contains("Duplicate record(s) found, would you like to update all?", Messages)
                 Assert.Equal({"300.00", "20.50"}, Records("system\mo_InHouse_mgebfavourite.crt").Select(Function(r) r("6")))
                 ' BALA is still listed after filtering with the name box empty, so the update
                 ' touched only ALI's record.
                 Main().ButtonMGEBFFilter.PerformClick()
                 Assert.Contains("BALA", PageText(Main().WebBrowserMGEBF))
             End Sub)
    End Sub

    <Fact>
    Public Sub PreviewNamesTheFieldsThatBreakTheRules()
        OnUI(Sub()
                 Dim dir = StartInHouse("{CheckBoxMDMv}")
                 Paste("ALI|100.50|1122334455")
                 ' A lower-case currency and a 14-digit account each break a rule, and both must
                 ' be named in the error box.
                 Table().Rows(0)("Remittance Currency *") = "myr"
                 Table().Rows(0)("Beneficiary Account No *") = "11223344556677"
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormMgebPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.Equal("MGeB Validation FAILED", preview.Label2.Text)
                                     Assert.Contains("Remittance Currency is invalid. Please enter in Capital Letter", preview.TextBoxError.Text)
                                     Assert.Contains("Beneficiary Account No must not exceed 10 characters.", preview.TextBoxError.Text)
                                     Files.Enqueue(dir & "BT-2-BAD.csv")
                                     ' Generate on a failed preview writes nothing. Cancel then
                                     ' closes the form, and the queued file must not exist
                                     ' afterwards.
                                     preview.ButtonMDMgenerate.PerformClick()
                                     preview.ButtonMDMCancel.PerformClick()
                                 End Sub)
                 Main().ButtonMDMpreview.PerformClick()
                 Assert.False(File.Exists(dir & "BT-2-BAD.csv"))
             End Sub)
    End Sub

    <Fact>
    Public Sub PaymentTypeBuildsItsGridAndListsOpen()
        OnUI(Sub()
                 Fresh("mo", "mo123456", "Mgeb")
                 SeedRole("Mgeb", "{CheckBoxMDMv}")
                 ' Seeds the options file with a field name followed by id and text pairs for two
                 ' banks, for the listing to show and filter.
                 Seed("system\options.crt", {"Field", "GiroSwiftList", "100002322", "AFFIN BANK;AFFIN;PHBMMYKL", "100002089", "AMBANK;AMB;ARBKMYKL"})
                 Login("mo", "mo123456")
                 Press(Main().LabelMgebDM)
                 ' Index 0 of the payment type must build a grid of more than 20 columns. The
                 ' column count is the failure message.
                 Main().ComboBoxMGEBPaymentType.SelectedIndex = 0
                 Assert.True(Main().DataGridViewMDM.Columns.Count > 20, Main().DataGridViewMDM.Columns.Count.ToString)
                 Main().ButtonMGEBlist1.PerformClick()
                 Dim listing = Forms.FormMgebGiroBankListing
                 Assert.True(listing.Visible)
                 ' The listing fills on activation, and its grid must hold the last semicolon part
                 ' of the first seeded entry's text.
                 Raise(listing, "OnActivated", EventArgs.Empty)
                 Assert.Contains("PHBMMYKL", AllControls(listing).OfType(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value)))
                 ' Typing in the filter box narrows the grid without a button press. The
                 ' lower-case "amb" still matches the upper-case text, so case is ignored, and the
                 ' id sits in the first cell.
                 listing.TextBox1.Text = "amb"
                 Assert.Equal({"100002089"}, listing.DataGridViewRBI.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
             End Sub)
    End Sub
End Class
