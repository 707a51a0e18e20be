''' <summary>
''' Drives the application's UI through logins and control presses to check three behaviours. First,
''' a start-up with options.crt deleted reports incomplete initialization but still shows the main
''' form. Second, changing one user's folder option rewrites only that user's line of
''' folderoptions.crt. Third, a file encrypted by one user can be viewed by that user but is refused
''' to another user with the same role. Each test runs its body inside OnUI, and file paths are
''' enqueued in Files just before each encrypt or browse click.
''' </summary>
<Collection("UI")>
Public Class StoreTests

    <Fact>
    Public Sub StartWithoutBankListAsksForTheImport()
        OnUI(Sub()
                 Fresh("ann", "ann12345", "Admin")
                 ' Removing options.crt after setup is what sends this login down the
                 ' incomplete-initialization path.
                 File.Delete(root & "system/options.crt")
                 Login("ann", "ann12345")
                 Assert.Equal("Incomplete initialization, please import Master Bank Listing.", Messages.Last())
                 ' DoEvents lets pending UI messages run before the main form's visibility is
                 ' checked.
                 Application.DoEvents()
                 Assert.True(Forms.FormMain.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpdatingOneUsersRecordLeavesTheOthersLineAsItWas()
        OnUI(Sub()
                 Fresh("ann", "ann12345", "All", "ben", "ben12345", "All")
                 SeedRole("All", "{CheckBoxFOv}{CheckBoxFOae}")
                 Login("ben", "ben12345")
                 Press(Main().LabelFO)
                 Press(Main().RadioButtonFO_giro2)
                 Main().logout()
                 Login("ann", "ann12345")
                 Press(Main().LabelFO)
                 Press(Main().RadioButtonFO_giro2)
                 Dim before = File.ReadAllLines(root & "system/folderoptions.crt")
                 Press(Main().RadioButtonFO_giro1)
                 Dim after = File.ReadAllLines(root & "system/folderoptions.crt")
                 ' Ben's first line must stay identical while ann's second line changes; the
                 ' values 2 and 1 show ben kept giro2 and ann switched to giro1.
                 Assert.Equal(before(0), after(0))
                 Assert.NotEqual(before(1), after(1))
                 Assert.Equal({"2", "1"}, Records("system\folderoptions.crt").Select(Function(r) r("folderoption_1")))
             End Sub)
    End Sub

    <Fact>
    Public Sub FileEncryptedByASpecialUserIsRefusedToOthers()
        OnUI(Sub()
                 Dim dir = Fresh("nor", "nor12345", "Maker")
                 ' Unlike nor, sam is created with Yes as the fourth argument, and the final
                 ' refusal depends on that difference.
                 AddUser("sam", "sam12345", "Maker", "Yes")
                 SeedRole("Maker", "{CheckBoxEPFv}{CheckBoxEPFae}{CheckBoxPFVv}")
                 File.WriteAllText(dir & "pay.txt", "F;PAYROLL;DEC;" & vbCrLf & "H;151226;151226;101010;51000;TEST COMPANY;1234567890;AFFIN;")
                 Login("sam", "sam12345")
                 Press(Main().LabelEPF)
                 Files.Enqueue(dir & "pay.txt")
                 Main().ButtonEPFencrypt.PerformClick()
                 ' The expected path replaces the .txt extension with .mzh.
                 Assert.Equal("OP-0010 : File has been successfully encrypted as " & dir & "pay.mzh", Messages.Last())
                 Main().ButtonEPFfilter.PerformClick()
                 Assert.Contains("pay.mzh", PageText(Main().WebBrowserEPF))
                 Press(Main().LabelPFV)
                 Files.Enqueue(dir & "pay.mzh")
                 Main().ButtonPFVBrowse.PerformClick()
                 Assert.Contains("PAYROLL", PageText(Main().WebBrowserPFV))
                 Main().logout()

                 ' nor has the same role rights as sam, so the refusal turns on who encrypted the
                 ' file, not on permissions.
                 Login("nor", "nor12345")
                 Press(Main().LabelPFV)
                 Files.Enqueue(dir & "pay.mzh")
                 Main().ButtonPFVBrowse.PerformClick()
                 Assert.Equal("You are not authorised to view the file.", Messages.Last())
             End Sub)
    End Sub
End Class
