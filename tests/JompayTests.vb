''' <summary>
''' Drives the JomPAY flows of FormOperation on the shared UI thread, each test from a fresh folder
''' holding one user named jo with role Biller. StartJompay grants the data-maker tokens, records
''' the terms, chooses JomPAY and opens the data maker. StartFavourites grants only the favourite
''' tokens and opens the favourite page. Batches live under datajom as *-jo.dat, and the tests treat
''' a name with an underscore as the copy left by generation. Dialog actions, file names and answers
''' are queued before the click that opens them, and the queued actions run in the order their
''' dialogs appear, including dialogs nested inside another one.
''' </summary>
<Collection("UI")>
Public Class JompayTests

    Private Shared Function StartJompay() As String
        Dim dir = Fresh("jo", "jo123456", "Biller")
        ' These tokens become the Biller role's Permission field, and they decide what the
        ' logged-in user may reach.
        SeedRole("Biller", "{CheckBoxJDMv}{CheckBoxJDMae}{CheckBoxJDMep}{CheckBoxJFVv}{CheckBoxRv}")
        ' Without this record, the JomPAY button would open a terms dialog that no queued action
        ' answers.
        AcceptTerms("jo", "JomPAY")
        Login("jo", "jo123456")
        Main().ButtonMDJompay.PerformClick()
        Press(Main().LabelJDM)
        Return dir
    End Function

    ''' <summary>A user who keeps JomPAY favourites, on the Manage Favourite Biller page.</summary>
    Private Shared Sub StartFavourites()
        ' This setup records no terms and never presses the JomPAY button; the page is reached
        ' straight from its label.
        Fresh("jo", "jo123456", "Biller")
        SeedRole("Biller", "{CheckBoxJFv}{CheckBoxJFae}")
        Login("jo", "jo123456")
        Press(Main().LabelJF)
    End Sub

    <Fact>
    Public Sub BatchIsSavedReportedGeneratedAndViewed()
        OnUI(Sub()
                 Dim dir = StartJompay()
                 Assert.Empty(Directory.GetFiles(dir, "*-jo.dat", SearchOption.AllDirectories))
                 ' Each call adds one row and ends its edit, after which the batch file is
                 ' expected to exist.
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "55.10", "jrrn", "ACC123", "jarn", "")
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "5.00", "jrrn", "ACC456", "jarn", "")
                 Dim batch = Directory.GetFiles(dir & "datajom", "*-jo.dat", SearchOption.AllDirectories).Single()
                 Dim picker = Main().DateTimePickerJDMvaluedate
                 Dim today = picker.Value
                 ' The picker takes focus, moves a week ahead and then returns. The following
                 ' check shows this still leaves exactly one .dat file with the same name.
                 picker.Focus()
                 picker.Value = today.AddDays(7)
                 picker.Value = today
                 Assert.Equal(batch, Directory.GetFiles(dir & "datajom", "*.dat", SearchOption.AllDirectories).Single())
                 ' Records come back in the order the rows were typed.
                 Assert.Equal({"ACC123", "ACC456"}, Records(batch.Substring(dir.Length)).Select(Function(r) r("Recipient Reference No")))

                 ' In the single-record tab, Next shows ACC456 and Prev returns to ACC123.
                 Main().TabControl2.SelectedIndex = 1
                 Main().ButtonJDMnext.PerformClick()
                 Assert.Equal("ACC456", Main().TextBoxJDMrrn.Text)
                 Main().ButtonJDMprev.PerformClick()
                 Assert.Equal("ACC123", Main().TextBoxJDMrrn.Text)
                 Main().TabControl2.SelectedIndex = 0

                 Press(Main().LabelR)
                 Main().ButtonRJfilter.PerformClick()
                 ' The report lists the batch under its .dat name with .mzh in place of .dat.
                 Assert.Contains(Path.GetFileName(batch).Replace(".dat", ".mzh"), PageText(Main().WebBrowserR))

                 Press(Main().LabelJDM)
                 ' The reference is filled before generation, and the output name comes from the
                 ' queued save dialog.
                 Main().TextBoxJDMrrp.Text = "BILLS"
                 Files.Enqueue(dir & "bills.mzh")
                 Main().ButtonJDMgenerate.PerformClick()
                 Assert.StartsWith("OP-0032", Messages.Last())
                 ' Here generation removes the working batch file.
                 Assert.False(File.Exists(batch))
                 Press(Main().LabelJFV)
                 Files.Enqueue(dir & "bills.mzh")
                 Main().ButtonJFVBrowse.PerformClick()
                 Dim page = PageText(Main().WebBrowserJFV)
                 ' The viewer reads back the biller code and the first reference from bills.mzh.
                 Assert.Contains("4002", page)
                 Assert.Contains("ACC123", page)
             End Sub)
    End Sub

    <Fact>
    Public Sub GenerationRefusesABillerCodeThatFailsItsCheckDigit()
        OnUI(Sub()
                 StartJompay()
                 Main().TextBoxJDMrrp.Text = "BILLS"
                 ' 4003 is rejected and 4002 is accepted elsewhere in the class, so this row fails
                 ' only on the biller code; it has no biller name.
                 TypeRow(Main().DataGridViewJDM, "jbc", "4003", "jamount", "10", "jrrn", "ACC123")
                 Main().ButtonJDMgenerate.PerformClick()
                 Assert.Contains("OP-0021 : Invalid Biller Code.", Messages.Last())
             End Sub)
    End Sub
    <Fact>
    Public Sub TickedRowsBecomeFavouritesThatFillTheNextRow()
        OnUI(Sub()
                 Dim dir = StartJompay()
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "55.10", "jrrn", "ACC#1", "jarn", "")
                 Main().DataGridViewJDM.Rows(0).Cells("jcheckbox").Value = 1
                 Main().ButtonJDMaddfavourite.PerformClick()
                 ' The "#" in ACC#1 blocks adding the favourite with OP-0025.
                 Assert.Contains("OP-0025 : Ref-1 has prohibited characters.", Messages.Last())
                 Main().DataGridViewJDM.Rows(0).Cells("jrrn").Value = "ACC123"
                 Main().ButtonJDMaddfavourite.PerformClick()
                 Assert.Equal("OP-0034 : All the non-duplicated lines added as favourite.", Messages.Last())
                 ' The favourite id is the biller code joined to the reference: "4002" & "ACC123".
                 Assert.Equal("4002ACC123", Records("system\jo_jfavourite.crt").Single()("id"))

                 ' The current cell moves to the new row 1 so that the chosen favourite fills it.
                 Main().DataGridViewJDM.CurrentCell = Main().DataGridViewJDM.Rows(1).Cells("jbc")
                 Main().ComboBoxJDMFavourite.SelectedItem = "4002 - POWER - ACC123"
                 Dim batch = Directory.GetFiles(dir & "datajom", "*-jo.dat", SearchOption.AllDirectories).Single().Substring(dir.Length)
                 ' Both records now hold ACC123: row 0 as typed and row 1 from the favourite.
                 Assert.Equal({"ACC123", "ACC123"}, Records(batch).Select(Function(r) r("Recipient Reference No")))
             End Sub)
    End Sub

    <Fact>
    Public Sub GeneratedFileIsCopiedBackAndItsRowsRemoved()
        OnUI(Sub()
                 Dim dir = StartJompay()
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "55.10", "jrrn", "ACC123", "jarn", "")
                 TypeRow(Main().DataGridViewJDM, "jbc", "4002", "jbn", "POWER", "jamount", "9.90", "jrrn", "ACC456", "jarn", "FLAT 2")
                 Main().TextBoxJDMrrp.Text = "BILLS"
                 Files.Enqueue(dir & "bills.mzh")
                 ' The same path is queued twice: once for the save dialog of generation and once
                 ' for the open dialog of copy.
                 Main().ButtonJDMgenerate.PerformClick()
                 Files.Enqueue(dir & "bills.mzh")
                 Main().ButtonJDMcopy.PerformClick()
                 ' Copying restores the header reference as well as the rows.
                 Assert.Equal("BILLS", Main().TextBoxJDMrrp.Text)
                 ' Copying writes a fresh batch beside the underscored file, and the batch is told
                 ' apart by the missing underscore.
                 Dim batch = Directory.GetFiles(dir & "datajom", "*-jo.dat", SearchOption.AllDirectories).Single(Function(f) Not Path.GetFileName(f).Contains("_")).Substring(dir.Length)
                 Assert.Equal({"ACC123", "ACC456"}, Records(batch).Select(Function(r) r("Recipient Reference No")))
                 ' The additional reference "FLAT 2" of the second row survives the round trip
                 ' through the generated file.
                 Assert.Equal("FLAT 2", Records(batch)(1)("Additional Reference No"))

                 ' Select-all ticks every row, so Remove empties the batch while its file remains.
                 Press(Main().CheckBoxJDMSelectAll)
                 Main().ButtonJDMRemove.PerformClick()
                 Assert.Empty(Records(batch))
             End Sub)
    End Sub

    <Fact>
    Public Sub TextFileIsEncryptedAndLogged()
        OnUI(Sub()
                 Dim dir = Fresh("jo", "jo123456", "Biller")
                 ' This role holds only the encryption page tokens, so no terms or JomPAY choice
                 ' are needed.
                 SeedRole("Biller", "{CheckBoxEJFv}{CheckBoxEJFae}")
                 File.WriteAllText(dir & "bills.txt", "F|BILLS|DEC|" & vbCrLf & "C|1|10.00|")
                 Login("jo", "jo123456")
                 Press(Main().LabelEJF)
                 Files.Enqueue(dir & "bills.txt")
                 Main().ButtonEJFencrypt.PerformClick()
                 ' The encrypted file takes the input's folder and name with .mzh, and the message
                 ' gives its full path.
                 Assert.Equal("OP-0010 : File has been successfully encrypted as " & dir & "bills.mzh", Messages.Last())
                 ' Reading the result through fr gives two entries: the account name seeded in
                 ' fixed.crt, then the whole original text with its line break.
                 Assert.Equal({"Test Company", "F|BILLS|DEC|" & vbCrLf & "C|1|10.00|"}, fr.ReadFile(dir & "bills.mzh"))
                 Main().ButtonEJFfilter.PerformClick()
                 Assert.Contains("bills.mzh", PageText(Main().WebBrowserEJF))
             End Sub)
    End Sub

    <Fact>
    Public Sub FavouriteIsSavedAndOffered()
        OnUI(Sub()
                 StartFavourites()
                 Dialogs.Enqueue(Sub(f)
                                     Dim fav = CType(f, FormJFavourite)
                                     fav.TextBoxJFbc.Text = "4002"
                                     fav.TextBoxJFbn.Text = "POWER"
                                     fav.TextBoxJFrrn.Text = "ACC123"
                                     fav.ButtonSave.PerformClick()
                                     ' Closing is needed only if saving left the dialog open.
                                     ' Otherwise the modal call behind the link never returns.
                                     If fav.Visible Then fav.Close()
                                 End Sub)
                 ClickElement(Main().WebBrowserJF, "addjfavourite")
                 ' The new favourite is offered at once in the data maker's combo box as code -
                 ' name - reference.
                 Assert.Contains("4002 - POWER - ACC123", Main().ComboBoxJDMFavourite.Items.Cast(Of String))
                 Assert.Contains("ACC123", PageText(Main().WebBrowserJF))
             End Sub)
    End Sub

    <Fact>
    Public Sub FavouritesArePastedInBulkAndDeleted()
        OnUI(Sub()
                 StartFavourites()
                 Dialogs.Enqueue(Sub(f)
                                     Dim bulk = CType(f, FormBulkJompayFavourite)
                                     ' The second pasted line uses 4003, which the preview
                                     ' rejects.
                                     Paste(bulk.DataGridViewJDMF, 0, "4002" & vbTab & "POWER" & vbTab & "10" & vbTab & "ACC1", "4003" & vbTab & "POWER" & vbTab & "20" & vbTab & "ACC2")
                                     ' This click opens the second queued action's preview, and
                                     ' Cancel returns here. The row is then corrected and
                                     ' previewed again with the third action.
                                     bulk.ButtonJDMFpreview.PerformClick()
                                     bulk.DataGridViewJDMF.Rows(1).Cells(0).Value = "4002"
                                     bulk.ButtonJDMFpreview.PerformClick()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormBulkJompayFPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.Equal("GIRO Validation FAILED", preview.Label2.Text)
                                     Assert.Equal("Line 2: Biller Code | Biller Code is invalid.", preview.TextBoxError.Text.Trim())
                                     preview.ButtonJDMCPCancel.PerformClick()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormBulkJompayFPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.Equal("GIRO Validation PASSED", preview.Label2.Text)
                                     preview.ButtonJDMCPgenerate.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserJF, "addfavouriteinbulk")
                 Assert.StartsWith("OP-0034", Messages.Last())
                 ' Both favourites are stored with the biller code 4002, ACC2 included after its
                 ' correction.
                 Assert.Equal({"4002ACC1", "4002ACC2"}, Records("system\jo_jfavourite.crt").Select(Function(r) r("id")))
                 Main().ButtonJFfilter.PerformClick()
                 Assert.Contains("ACC2", PageText(Main().WebBrowserJF))

                 ' IdByName finds the delete element whose name carries the favourite id, so only
                 ' 4002ACC1 is ticked.
                 ClickElement(Main().WebBrowserJF, IdByName(Main().WebBrowserJF, "deletejfavourite", "4002ACC1"))
                 Assert.Equal("Favourite successfully deleted.", Messages.Last())
                 Assert.Equal({"4002ACC2"}, Records("system\jo_jfavourite.crt").Select(Function(r) r("id")))
                 ' The plain delete element with nothing ticked only reports that no record is
                 ' selected.
                 ClickElement(Main().WebBrowserJF, "deletejfavourite")
                 Assert.Equal("Please select a record to remove.", Messages.Last())
                 ' Select-all ticks the remaining favourite, so the delete empties the file.
                 ClickElement(Main().WebBrowserJF, "checkboxselectall")
                 ClickElement(Main().WebBrowserJF, "deletejfavourite")
                 Assert.Empty(Records("system\jo_jfavourite.crt"))
             End Sub)
    End Sub
    <Fact>
    Public Sub PastedRowsArePreviewedAndGenerated()
        OnUI(Sub()
                 Dim dir = StartJompay()
                 Press(Main().LabelJDMCP)
                 Main().TextBoxJDMCPrrp.Text = "BILLS"
                 ' An amount that is no number is named by the generation, which writes nothing.
                 Paste(Main().DataGridViewJDMCP, 0, "4002" & vbTab & "POWER" & vbTab & "ten" & vbTab & "ACC123")
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormJompayPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     ' The generate button is pressed even though the amount is
                                     ' "ten", and the preview is then cancelled.
                                     preview.ButtonJDMCPgenerateNE.PerformClick()
                                     Assert.Contains("OP-0023 : Invalid Amount.", Messages.Last())
                                     preview.ButtonJDMCPCancel.PerformClick()
                                 End Sub)
                 Main().ButtonJDMCPpreview.PerformClick()
                 ' The paste at row 0 replaces the bad row, and the second line adds "FLAT 2" as
                 ' its additional reference.
                 Paste(Main().DataGridViewJDMCP, 0, "4002" & vbTab & "POWER" & vbTab & "55.10" & vbTab & "ACC123", "4002" & vbTab & "POWER" & vbTab & "9.90" & vbTab & "ACC456" & vbTab & "FLAT 2")
                 ' 55.10 + 9.90 gives 65.00.
                 Assert.Equal("65.00", Main().TextBoxJDMCPtotal.Text)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormJompayPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     ' The error box stays hidden when the rows pass, and its text
                                     ' is given as the failure message.
                                     Assert.True(Not preview.TextBoxError.Visible, preview.TextBoxError.Text)
                                     Files.Enqueue(dir & "cp.text")
                                     preview.ButtonJDMCPgenerateNE.PerformClick()
                                 End Sub)
                 Main().ButtonJDMCPpreview.PerformClick()
                 Assert.StartsWith("OP-0032", Messages.Last())
                 ' Each record becomes a T line of biller code, reference, additional reference,
                 ' currency and amount, separated by pipes.
                 Assert.Contains("T|4002|ACC456|FLAT 2|MYR|9.90|", File.ReadAllText(dir & "cp.text"))
                 Dim archive = Directory.GetFiles(dir & "datajom", "*_*-jo.dat", SearchOption.AllDirectories).Single().Substring(dir.Length)
                 ' Unlike the GIRO archive, these rows keep their paste order; both rows share
                 ' biller code 4002.
                 Assert.Equal({"ACC123", "ACC456"}, Records(archive).Select(Function(r) r("Recipient Reference No")))
             End Sub)
    End Sub
End Class
