''' <summary>
''' Checks navigation, per-user folder options, logout and GIRO favourites for users who hold every
''' permission token. LoginAs seeds users as name, password and role triples, grants the All role
''' the whole token list and logs in as the first user. AddFavourite queues a handler for the
''' favourite form, then clicks the page link that opens it. Results are read from Messages, the
''' user's favourite file and the browser page.
''' </summary>
<Collection("UI")>
Public Class OperationTests
    ''' <summary>
    ''' Lists the tokens for every panel the tests visit, so no click is refused for lack of
    ''' permission.
    ''' </summary>
    Private Const Everything As String = "{CheckBoxPDMv}{CheckBoxPFVv}{CheckBoxEPFv}{CheckBoxMFv}{CheckBoxMFae}{CheckBoxJDMv}{CheckBoxJFVv}{CheckBoxEJFv}{CheckBoxJFv}{CheckBoxMDMv}{CheckBoxMFMv}{CheckBoxRv}{CheckBoxUALv}{CheckBoxSELv}{CheckBoxASv}{CheckBoxFOv}{CheckBoxFOae}{CheckBoxBRv}"

    ''' <summary>
    ''' Arguments come in triples of name, password and role. The role must be All for the seeded
    ''' tokens to apply, and the first name and password log in.
    ''' </summary>
    Private Shared Sub LoginAs(ParamArray users As String())
        Fresh(users)
        SeedRole("All", Everything)
        Login(users(0), users(1))
    End Sub

    Private Shared Sub AddFavourite(name As String, account As String)
        ' The handler must be queued before the click, because the form opens while ClickElement
        ' runs.
        Dialogs.Enqueue(Sub(f)
                            Dim fav = CType(f, FormFavourite)
                            fav.TextBoxMFbn.Text = name
                            fav.TextBoxMFba.Text = account
                            fav.ComboBoxMFrbi.SelectedIndex = 0
                            fav.TextBoxMFpd.Text = "SALARY"
                            fav.TextBoxMFrr.Text = "DEC"
                            fav.ButtonSave.PerformClick()
                            ' A refused save, such as the duplicate below, can leave the form
                            ' open, and closing it keeps the next click unblocked.
                            If fav.Visible Then fav.Close()
                        End Sub)
        ClickElement(Main().WebBrowserMF, "addfavourite")
    End Sub

    <Fact>
    Public Sub EachMenuLabelOpensItsOwnPanel()
        OnUI(Sub()
                 LoginAs("ann", "ann12345", "All")
                 Dim m = Main()
                 Dim pairs As New Dictionary(Of Label, Panel) From {
                     {m.LabelMD, m.PanelMD}, {m.LabelPDM, m.PanelPDM}, {m.LabelPDMCP, m.PanelPDMCP}, {m.LabelPFV, m.PanelPFV},
                     {m.LabelEPF, m.PanelEPF}, {m.LabelMF, m.PanelMF}, {m.LabelJDM, m.PanelJDM}, {m.LabelJDMCP, m.PanelJDMCP},
                     {m.LabelJFV, m.PanelJFV}, {m.LabelEJF, m.PanelEJF}, {m.LabelJF, m.PanelJF}, {m.LabelMgebDM, m.PanelMGEBDM},
                     {m.LabelMgebFV, m.PanelMGEBFV}, {m.LabelMgebF, m.PanelMGEBF}, {m.LabelR, m.PanelR}, {m.LabelUAL, m.PanelUAL},
                     {m.LabelSEL, m.PanelSEL}, {m.LabelAS, m.PanelAS}, {m.LabelFO, m.PanelFO}, {m.LabelBR, m.PanelBR}, {m.LabelTC, m.PanelTC}}
                 ' Each label must show only its own panel and be the only label coloured
                 ' MidnightBlue. A panel left visible or a label left highlighted therefore fails.
                 For Each pair In pairs
                     Press(pair.Key)
                     Assert.True(pair.Value.Visible, pair.Key.Name)
                     Assert.Equal({pair.Value.Name}, m.SplitContainer1.Panel2.Controls.Cast(Of Control).Where(Function(c) c.Visible).Select(Function(c) c.Name))
                     Assert.Equal({pair.Key.Name}, m.SplitContainer1.Panel1.Controls.OfType(Of Label).Where(Function(l) l.BackColor = Color.MidnightBlue).Select(Function(l) l.Name))
                 Next
                 ' LabelTC is pressed last, so its page is current. It opens on the MGeB terms,
                 ' and the GIRO button swaps them.
                 Assert.Contains("MGeB Payment Terms and Conditions", m.WebBrowserTC.DocumentText)
                 m.ButtonTCGIRO.PerformClick()
                 Assert.Contains("IBG (GIRO) Terms and Conditions", m.WebBrowserTC.DocumentText)
             End Sub)
    End Sub

    <Fact>
    Public Sub FolderOptionsComeBackForTheirUserOnly()
        OnUI(Sub()
                 ' Two users with the same role show that options saved by one user do not reach
                 ' the other.
                 LoginAs("ann", "ann12345", "All", "ben", "ben12345", "All")
                 Press(Main().LabelFO)
                 Press(Main().RadioButtonFO_giro2)
                 Press(Main().RadioButtonFO_jompay2)
                 Press(Main().RadioButtonFO_mgeb2)
                 ' logout is called directly here instead of through the label.
                 Main().logout()
                 Login("ben", "ben12345")
                 ' ben never changed anything, so his three folder options read 1.
                 Assert.Equal({"1", "1", "1"}, {folderoption_1, folderoptionjompay_1, folderoptionmgeb_1})
                 Assert.True(Main().RadioButtonFO_mgeb1.Checked)
                 Main().logout()
                 Login("ann", "ann12345")
                 Assert.Equal({"2", "2", "2"}, {folderoption_1, folderoptionjompay_1, folderoptionmgeb_1})
                 Assert.True(Main().RadioButtonFO_giro2.Checked And Main().RadioButtonFO_jompay2.Checked And Main().RadioButtonFO_mgeb2.Checked)
                 Assert.True(Main().Button_mgeb.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub LogoutReturnsToLoginAndTheUserLogsInAgain()
        OnUI(Sub()
                 LoginAs("ann", "ann12345", "All")
                 Press(Main().LabelLogout)
                 Assert.True(Forms.FormMain.Visible)
                 ' Logout removes the user's pid file. The next login is then not taken for a
                 ' duplicate and raises no message at all.
                 Assert.False(File.Exists(root & "system/ann.pid"))
                 Login("ann", "ann12345")
                 Assert.Empty(Messages)
                 Assert.True(Main().Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub GiroFavouritesAreOfferedAndTickedOnesDeleted()
        OnUI(Sub()
                 LoginAs("ann", "ann12345", "All")
                 Press(Main().LabelMF)
                 ' The same name and account added a second time is refused with MF-0027.
                 AddFavourite("ALI", "111")
                 Assert.Equal("MF-0011 : Successfully saved as Favourite.", Messages.Last())
                 AddFavourite("ALI", "111")
                 Assert.Contains("MF-0027 : Duplicate Favourite Account.", Messages.Last())
                 AddFavourite("BALA", "222")
                 AddFavourite("CHONG", "333")
                 ' Each offer joins name, account, bank id and bank name, using the first bank
                 ' entry the form selects.
                 Assert.Contains("ALI - 111 - 100002322 - AFFIN BANK", Main().ComboBoxPDMFavourite.Items.Cast(Of String))
                 Assert.Contains("CHONG", PageText(Main().WebBrowserMF))
                 ' Favourites are written one per line in the order added, so index 1 is BALA's
                 ' line, kept for comparison.
                 Dim kept = File.ReadAllLines(root & "system/ann_favourite.crt")(1)

                 ' Checkbox numbers count from 1, so checkbox1 and checkbox3 tick ALI and CHONG.
                 ' Only BALA's line is left in the file.
                 ClickElement(Main().WebBrowserMF, "checkbox1")
                 ClickElement(Main().WebBrowserMF, "checkbox3")
                 ClickElement(Main().WebBrowserMF, "deletefavourite")
                 Assert.Equal("Favourites successfully deleted.", Messages.Last())
                 Assert.Equal({kept}, File.ReadAllLines(root & "system/ann_favourite.crt"))
                 Assert.DoesNotContain("ALI", PageText(Main().WebBrowserMF))
                 ' The offers list keeps its blank entry first, followed by the one remaining
                 ' favourite.
                 Assert.Equal({"blank", "BALA - 222 - 100002322 - AFFIN BANK"}, Main().ComboBoxPDMFavourite.Items.Cast(Of String))
             End Sub)
    End Sub
    <Fact>
    Public Sub GiroFavouritesArePastedInBulkWithBankIdsLookedUp()
        OnUI(Sub()
                 LoginAs("ann", "ann12345", "All")
                 Press(Main().LabelMF)
                 ' Three forms open in this order: the bulk form, the bank id lookup it opens,
                 ' then the preview. The queued handlers must follow that order.
                 Dialogs.Enqueue(Sub(f)
                                     Dim bulk = CType(f, FormBulkGiroFavourite)
                                     bulk.ButtonPDMFgrbi.PerformClick()
                                     ' Pasted from column 0 as name, account, amount, bank id,
                                     ' description and reference. BALA's 20.5 and second bank id
                                     ' check both the formatting and the lookup.
                                     Paste(bulk.DataGridViewPDMF, 0, "ALI" & vbTab & "111" & vbTab & "10" & vbTab & "100002322" & vbTab & "SALARY" & vbTab & "DEC",
                                           "BALA" & vbTab & "222" & vbTab & "20.5" & vbTab & "100002089" & vbTab & "SALARY" & vbTab & "DEC")
                                     bulk.ButtonPDMFpgf.PerformClick()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Dim banks = CType(f, FormGiroBankID)
                                     Raise(banks, "OnActivated", EventArgs.Empty)
                                     banks.TextBox1.Text = "amb"
                                     Assert.Equal({"AMBANK"}, banks.DataGridViewRBI.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                                     banks.Close()
                                 End Sub)
                 Dialogs.Enqueue(Sub(f)
                                     Dim preview = CType(f, FormBulkGiroFPreview)
                                     Raise(preview, "OnActivated", EventArgs.Empty)
                                     Assert.Equal("GIRO Validation PASSED", preview.Label1.Text)
                                     preview.ButtonPDMCPgenerate.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserMF, "addfavouriteinbulk")
                 Assert.StartsWith("BGFP-0034", Messages.Last())
                 ' BALA's record, at index 1, holds the amount as 20.50 and the bank id joined to
                 ' its looked-up name.
                 Assert.Equal({"20.50", "100002089 - AMBANK"}, {Records("system\ann_favourite.crt")(1)("TextBoxMFamount"), Records("system\ann_favourite.crt")(1)("ComboBoxMFrbi")})
                 Main().ButtonMFfilter.PerformClick()
                 Assert.Contains("BALA", PageText(Main().WebBrowserMF))
             End Sub)
    End Sub
End Class
