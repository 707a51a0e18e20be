Imports Ionic.Zip

<Collection("UI")>
Public Class MoreJobsTests

    <Fact>
    Public Sub BackupIsAZipOfRootAndIsLogged()
        OnUI(Sub()
                 Dim dir = Fresh("ann", "ann12345", "Keeper")
                 SeedRole("Keeper", "{CheckBoxBRv}")
                 Login("ann", "ann12345")
                 Press(Main().LabelBR)
                 Files.Enqueue(dir & "temp/all.bk")
                 Main().ButtonBRbackup.PerformClick()
                 Assert.Equal("OP-0100 : Backup successfully saved.", Messages.Last())
                 Using zip = ZipFile.Read(dir & "temp/all.bk")
                     Assert.Contains(zip.Entries, Function(entry) entry.FileName.EndsWith("system/users.crt"))
                     Dim content As New MemoryStream
                     zip.Entries.First(Function(entry) entry.FileName.EndsWith("system/users.crt")).ExtractWithPassword(content, "1234567890")
                     Assert.Equal(File.ReadAllBytes(dir & "system/users.crt"), content.ToArray())
                 End Using
                 Main().ButtonBRfilter.PerformClick()
                 Assert.Contains("OP-0100 : Backup successfully saved.", PageText(Main().WebBrowserBR))
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpPanelWritesAPasswordRequestFile()
        OnUI(Sub()
                 Dim dir = Fresh()
                 Raise(Forms.FormMain.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Forms.FormMain.LinkLabel1.Links(0)))
                 Assert.False(Forms.FormMain.PanelLogin.Visible)
                 Files.Enqueue(dir & "reset.request")
                 Forms.FormMain.ButtonResetPassword.PerformClick()
                 Dim request = Records("reset.request")
                 Assert.True(Date.Parse(request(0)("Request Date")) > Now.AddDays(4))
                 Assert.Equal("1234567890", request(1)("Debit Account"))
                 Forms.FormMain.ButtonBack.PerformClick()
                 Assert.True(Forms.FormMain.PanelLogin.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub JompayFavouriteIsSavedAndOffered()
        OnUI(Sub()
                 Fresh("jo", "jo123456", "Biller")
                 SeedRole("Biller", "{CheckBoxJFv}{CheckBoxJFae}")
                 Login("jo", "jo123456")
                 Press(Main().LabelJF)
                 Dialogs.Enqueue(Sub(f)
                                     Dim fav = CType(f, FormJFavourite)
                                     fav.TextBoxJFbc.Text = "4002"
                                     fav.TextBoxJFbn.Text = "POWER"
                                     fav.TextBoxJFrrn.Text = "ACC123"
                                     fav.ButtonSave.PerformClick()
                                     If fav.Visible Then fav.Close()
                                 End Sub)
                 ClickElement(Main().WebBrowserJF, "addjfavourite")
                 Assert.Contains("4002 - POWER - ACC123", Main().ComboBoxJDMFavourite.Items.Cast(Of String))
                 Assert.Contains("ACC123", PageText(Main().WebBrowserJF))
             End Sub)
    End Sub

    <Fact>
    Public Sub MgebPaymentTypeBuildsItsGridAndListsOpen()
        OnUI(Sub()
                 Fresh("mo", "mo123456", "Mgeb")
                 SeedRole("Mgeb", "{CheckBoxMDMv}")
                 Seed("system\options.crt", {"Field", "GiroSwiftList", "100002322", "AFFIN BANK;AFFIN;PHBMMYKL"})
                 Login("mo", "mo123456")
                 Press(Main().LabelMgebDM)
                 Main().ComboBoxMGEBPaymentType.SelectedIndex = 0
                 Assert.True(Main().DataGridViewMDM.Columns.Count > 20, Main().DataGridViewMDM.Columns.Count.ToString)
                 Main().ButtonMGEBlist1.PerformClick()
                 Dim listing = Forms.FormMgebGiroBankListing
                 Assert.True(listing.Visible)
                 Raise(listing, "OnActivated", EventArgs.Empty)
                 Assert.Contains("PHBMMYKL", AllControls(listing).OfType(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)).Select(Function(c) CStr(c.Value)))
             End Sub)
    End Sub
End Class
