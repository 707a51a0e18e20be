''' <summary>
''' Drives the GIRO payment flow through the real FormOperation controls on the shared UI thread.
''' Each test starts from a fresh program folder and a maker whose role holds the Maker permissions.
''' It then types or pastes beneficiary rows and checks both the screen and the records written
''' under the folder. Dialog actions, file names and message-box answers are queued before the click
''' that opens them, because the harness timer reads those queues only while the dialog is showing.
''' Batches are found by the pattern *-gina.dat, and the tests treat a name with an underscore as
''' the file written by generation.
''' </summary>
<Collection("UI")>
Public Class GiroTests
    ''' <summary>
    ''' Stored as is as the Permission field of role Maker in roles.crt, and every test logs in
    ''' under that role, so these tokens decide which checkboxes the maker holds.
    ''' </summary>
    Private Const Maker As String = "{CheckBoxPDMv}{CheckBoxPDMae}{CheckBoxPDMep}{CheckBoxPFVv}{CheckBoxPFVep}{CheckBoxEPFv}{CheckBoxEPFae}{CheckBoxMFv}{CheckBoxMFae}{CheckBoxRv}"

    ''' <summary>A GIRO maker logged in, GIRO chosen on the home page, the data maker open.</summary>
    Private Shared Function StartGiro() As String
        ' Fresh returns the temporary folder with a trailing slash, so later code appends "data"
        ' or a file name to it directly.
        Dim dir = Fresh("gina", "gina1234", "Maker")
        SeedRole("Maker", Maker)
        ' The acceptance must be on record before the GIRO button is pressed. Otherwise
        ' FormGiroTerms opens with no queued action, and OnUI times out after 60 seconds.
        AcceptTerms("gina", "Giro")
        Login("gina", "gina1234")
        ' Choosing GIRO sets paymentmethod to "G", and the label click then opens the page whose
        ' grid and buttons the tests use.
        Main().ButtonMDGiro.PerformClick()
        Press(Main().LabelPDM)
        Return dir
    End Function

    ''' <summary>
    ''' Only the name and the amount vary. The account, the description and "100002322 - AFFIN BANK"
    ''' stay fixed, and that bank value matches the option that Fresh seeds in options.crt.
    ''' </summary>
    Private Shared Sub TypeBeneficiary(name As String, amount As String)
        TypeRow(Main().DataGridViewPDM, "bn", name, "ba", "1122334455", "amount", amount, "rbi", "100002322 - AFFIN BANK", "pd", "INVOICE 42", "rr", "REF " & name)
    End Sub

    <Fact>
    Public Sub TermsMustBeAcceptedBeforeGiro()
        OnUI(Sub()
                 Fresh("gina", "gina1234", "Maker")
                 SeedRole("Maker", Maker)
                 Login("gina", "gina1234")
                 ' The first attempt answers the terms with Back, so the empty paymentmethod shows
                 ' that declining leaves no method chosen.
                 Dialogs.Enqueue(Sub(f) CType(f, FormGiroTerms).ButtonBack.PerformClick())
                 Main().ButtonMDGiro.PerformClick()
                 Assert.Equal("", paymentmethod)
                 Dialogs.Enqueue(Sub(f)
                                     Dim terms = CType(f, FormGiroTerms)
                                     ' Activation is raised by hand before the page text is read,
                                     ' just as a shown form would get it.
                                     Raise(terms, "OnActivated", EventArgs.Empty)
                                     Assert.Contains("Terms and Conditions", terms.WebBrowser1.DocumentText)
                                     terms.ButtonAgree.PerformClick()
                                 End Sub)
                 Main().ButtonMDGiro.PerformClick()
                 Assert.Equal("G", paymentmethod)
                 ' After agreeing, the GIRO labels are visible and the JomPAY data maker label is
                 ' hidden.
                 Assert.True(Main().LabelPDM.Visible And Main().LabelMF.Visible And Not Main().LabelJDM.Visible)
                 ' No dialog is queued for this second login, so the test passes only if the
                 ' recorded agreement stops the terms form from opening again.
                 Main().logout()
                 Login("gina", "gina1234")
                 Main().ButtonMDGiro.PerformClick()
                 Assert.Equal("G", paymentmethod)
             End Sub)
    End Sub

    <Fact>
    Public Sub BatchIsSavedListedGeneratedAndViewed()
        OnUI(Sub()
                 Dim dir = StartGiro()
                 ' No batch file exists before the first row is typed.
                 Assert.Empty(Directory.GetFiles(dir, "*-gina.dat", SearchOption.AllDirectories))
                 Main().TextBoxPDMrrp.Text = "PAYROLL"
                 Main().TextBoxPDMopd.Text = "JUNE"
                 TypeBeneficiary("ALI", "100.50")
                 TypeBeneficiary("BALA", "20")
                 ' Tab 1 holds the single-record view, and a positive width shows that its text
                 ' boxes were laid out.
                 Main().TabControl1.SelectedIndex = 1
                 Assert.True(Main().TextBoxPDMbn.Width > 0)
                 ' Two steps back end on the first row, since the next step lands on BALA, the
                 ' second of the two rows.
                 Main().ButtonPDMprev.PerformClick()
                 Main().ButtonPDMprev.PerformClick()
                 Main().ButtonPDMnext.PerformClick()
                 Assert.Equal("BALA", Main().TextBoxPDMbn.Text)
                 Main().ButtonPDMprev.PerformClick()
                 Assert.Equal("ALI", Main().TextBoxPDMbn.Text)
                 Main().TabControl1.SelectedIndex = 0
                 ' Single also proves that typing both rows wrote one batch and not one per row.
                 Dim batch = Directory.GetFiles(dir & "data", "*-gina.dat", SearchOption.AllDirectories).Single()
                 ' Records takes a root-relative path, hence the Substring, and the records keep
                 ' the order in which the rows were typed.
                 Assert.Equal({"ALI", "BALA"}, Records(batch.Substring(dir.Length)).Select(Function(r) r("Beneficiary Name")))

                 Press(Main().LabelMD)
                 Assert.Contains("Created a GIRO File", PageText(Main().WebBrowserMD))
                 Assert.Contains("Pending", PageText(Main().WebBrowserMD))

                 Press(Main().LabelPDM)
                 Assert.Equal({"PAYROLL", "JUNE"}, {Main().TextBoxPDMrrp.Text, Main().TextBoxPDMopd.Text})
                 ' The save dialog opened by generate takes its name from this queue. With the
                 ' queue empty, the harness cancels the dialog.
                 Files.Enqueue(dir & "out.mzh")
                 Main().ButtonPDMgenerate.PerformClick()
                 Assert.StartsWith("OP-0032 : File converted successfully", Messages.Last())
                 ' Generation leaves exactly one file with an underscore in its name.
                 Assert.Single(Directory.GetFiles(dir & "data", "*_*-gina.dat", SearchOption.AllDirectories))

                 Press(Main().LabelPFV)
                 Files.Enqueue(dir & "out.mzh")
                 Main().ButtonPFVBrowse.PerformClick()
                 Dim page = PageText(Main().WebBrowserPFV)
                 Assert.Contains("ALI", page)
                 Assert.Contains("BALA", page)
                 ' 100.50 + 20 gives the total 120.50 shown by the viewer.
                 Assert.Contains("120.50", page)
                 Press(Main().LabelMD)
                 ' The log entry that read Pending now reads Generated.
                 Assert.Contains("Generated", PageText(Main().WebBrowserMD))
             End Sub)
    End Sub

    <Fact>
    Public Sub TickedRowsAreRemovedFromTheBatch()
        OnUI(Sub()
                 Dim dir = StartGiro()
                 ' With no row ticked, Remove only reports OP-0020.
                 Main().ButtonPDMRemove.PerformClick()
                 Assert.Equal("OP-0020 : No record is selected.", Messages.Last())
                 For Each name In {"ALI", "BALA", "CHONG"}
                     TypeBeneficiary(name, "10")
                 Next
                 Dim tick = Main().DataGridViewPDM.Columns("checkbox").Index
                 ' Two clicks on row 0 tick and untick it, and one click on row 1 ticks it, so
                 ' only BALA goes.
                 ClickCell(Main().DataGridViewPDM, tick, 0)
                 ClickCell(Main().DataGridViewPDM, tick, 0)
                 ClickCell(Main().DataGridViewPDM, tick, 1)
                 ' Focus moves to the button before the click, as it would under a real mouse.
                 Main().ButtonPDMRemove.Focus()
                 Main().ButtonPDMRemove.PerformClick()
                 Dim batch = Directory.GetFiles(dir & "data", "*-gina.dat", SearchOption.AllDirectories).Single().Substring(dir.Length)
                 Assert.Equal({"ALI", "CHONG"}, Records(batch).Select(Function(r) r("Beneficiary Name")))
                 ' Select-all ticks ALI and CHONG, and clicking row 0 then unticks ALI, so only
                 ' CHONG is removed and ALI remains.
                 Press(Main().CheckBoxPDMSelectAll)
                 ClickCell(Main().DataGridViewPDM, tick, 0)
                 Main().ButtonPDMRemove.Focus()
                 Main().ButtonPDMRemove.PerformClick()
                 Assert.Equal({"ALI"}, Records(batch).Select(Function(r) r("Beneficiary Name")))
             End Sub)
    End Sub

    <Fact>
    Public Sub ClockTickFormatsAmountsAndTotals()
        OnUI(Sub()
                 StartGiro()
                 TypeBeneficiary("ALI", "100.5")
                 TypeBeneficiary("BALA", "20")
                 ' The timer's tick is raised directly: it turns "100.5" into "100.50", sums
                 ' 100.50 + 20 into 120.50 and puts the user name in the top label.
                 Raise(Main().Timer1, "OnTick", EventArgs.Empty)
                 Assert.Equal("100.50", Main().DataGridViewPDM.Rows(0).Cells("amount").Value)
                 Assert.Equal("120.50", Main().TextBoxPDMtotal.Text)
                 Assert.Contains("gina", Main().LabelTop.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub GenerationRefusesABlankFormAndABadAmount()
        OnUI(Sub()
                 StartGiro()
                 Main().ButtonPDMgenerate.PerformClick()
                 Assert.Contains("OP-0020 : Blank form.", Messages.Last())
                 ' The reference is filled so that the form is no longer blank, letting the
                 ' 2,000,000 amount reach the per-row limit check.
                 Main().TextBoxPDMrrp.Text = "PAYROLL"
                 TypeBeneficiary("ALI", "2000000")
                 Main().ButtonPDMgenerate.PerformClick()
                 Assert.Contains("OP-0023A : Maximum amount per row is MYR 1,000,000.00.", Messages.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub RecordsAreCopiedFromASavedBatch()
        OnUI(Sub()
                 Dim dir = StartGiro()
                 TypeBeneficiary("ALI", "100.50")
                 TypeBeneficiary("BALA", "20.00")
                 Dim batch = Directory.GetFiles(dir & "data", "*-gina.dat", SearchOption.AllDirectories).Single()
                 ' Clearing the grid leaves the saved batch on disk, and the open dialog then
                 ' receives its full path from the queue.
                 Main().DataGridViewPDM.Rows.Clear()
                 Files.Enqueue(batch)
                 Main().ButtonPDMcopy.PerformClick()
                 ' The grid's trailing new row holds no record, so it is left out.
                 Dim rows = Main().DataGridViewPDM.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
                 Assert.Equal({"ALI", "BALA"}, rows.Select(Function(r) CStr(r.Cells("bn").Value)))
                 Assert.Equal({"INVOICE 42", "INVOICE 42"}, rows.Select(Function(r) CStr(r.Cells("pd").Value)))
             End Sub)
    End Sub
    <Fact>
    Public Sub TickedRowsBecomeFavouritesThatFillTheNextRow()
        OnUI(Sub()
                 Dim dir = StartGiro()
                 TypeBeneficiary("ALI", "100.50")
                 Main().DataGridViewPDM.Rows(0).Cells("checkbox").Value = 1
                 Main().ButtonPDMaddfavourite.PerformClick()
                 Assert.Equal("OP-0034 : All the non-duplicated lines added as favourite.", Messages.Last())
                 ' The favourite's amount is kept under the field TextBoxMFamount in
                 ' gina_favourite.crt.
                 Assert.Equal("100.50", Records("system\gina_favourite.crt").Single()("TextBoxMFamount"))
                 Main().DataGridViewPDM.Rows(0).Cells("amount").Value = "7"
                 ' Two message boxes are answered in turn, Yes then No. Afterwards the single
                 ' favourite still holds 100.50, not the edited 7.
                 Answers.Enqueue(DialogResult.Yes) : Answers.Enqueue(DialogResult.No)
                 Main().ButtonPDMaddfavourite.PerformClick()
                 Assert.Equal("100.50", Records("system\gina_favourite.crt").Single()("TextBoxMFamount"))

                 ' The current cell moves to the empty row 1 so that picking a favourite fills
                 ' that row.
                 Main().DataGridViewPDM.CurrentCell = Main().DataGridViewPDM.Rows(1).Cells("bn")
                 Main().ComboBoxPDMFavourite.SelectedItem = "ALI - 1122334455 - 100002322 - AFFIN BANK"
                 Dim batch = Directory.GetFiles(dir & "data", "*-gina.dat", SearchOption.AllDirectories).Single().Substring(dir.Length)
                 ' Row 0 keeps its edited 7, and row 1 takes 100.50 from the favourite.
                 Assert.Equal({"7", "100.50"}, Records(batch).Select(Function(r) r("Amount")))
             End Sub)
    End Sub
    <Fact>
    Public Sub PastedRowsArePreviewedAndGenerated()
        OnUI(Sub()
                 Dim dir = StartGiro()
                 Press(Main().LabelPDMCP)
                 Main().TextBoxPDMCPrrp.Text = "PAYROLL"
                 ' The pasted columns are name, account, amount, bank code, description and
                 ' reference.
                 Paste(Main().DataGridViewPDMCP, 0, "ALI" & vbTab & "1122334455" & vbTab & "100.50" & vbTab & "100002322" & vbTab & "INVOICE 42" & vbTab & "REF ALI",
                       "BALA" & vbTab & "2233445566" & vbTab & "20.00" & vbTab & "100002089" & vbTab & "INVOICE 43" & vbTab & "REF BALA")
                 Assert.Equal("120.50", Main().TextBoxPDMCPtotal.Text)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormGiroPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     ' The preview's error text is given as the failure message.
                                     Assert.True("GIRO Validation PASSED" = preview.Label1.Text, preview.TextBoxError.Text)
                                     ' This name is queued inside the dialog action because the
                                     ' save dialog opens from the preview's button.
                                     Files.Enqueue(dir & "cp.mzh")
                                     preview.ButtonPDMCPgenerate.PerformClick()
                                 End Sub)
                 Main().ButtonPDMCPpgf.PerformClick()
                 Assert.Equal("OP-0032 : File converted successfully and saved as " & dir & "cp.mzh", Messages.Last())
                 ' After generation, only the grid's new row is left.
                 Assert.Equal(1, Main().DataGridViewPDMCP.Rows.Count)
                 Dim archive = Directory.GetFiles(dir & "data", "*_*-gina.dat", SearchOption.AllDirectories).Single().Substring(dir.Length)
                 ' 100002089 (BALA) sorts before 100002322 (ALI).
                 Assert.Equal({"BALA", "ALI"}, Records(archive).Select(Function(r) r("Beneficiary Name")))  ' by receiving bank

                 Press(Main().LabelPFV)
                 Files.Enqueue(dir & "cp.mzh")
                 Main().ButtonPFVBrowse.PerformClick()
                 ' The viewer shows AMBANK, the option that options.crt pairs with code 100002089.
                 Assert.Contains("AMBANK", PageText(Main().WebBrowserPFV))
             End Sub)
    End Sub
End Class
