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
                 ' The backup is written to the queued path inside the data folder's temp
                 ' directory.
                 Main().ButtonBRbackup.PerformClick()
                 Assert.Equal("OP-0100 : Backup successfully saved.", Messages.Last())
                 Dim users = File.ReadAllBytes(dir & "system/users.crt")
                 Using zip = ZipFile.Read(dir & "temp/all.bk")
                     Assert.Contains(zip.Entries, Function(entry) entry.FileName.EndsWith("system/users.crt"))
                     Dim content As New MemoryStream
                     ' The archive holds system/users.crt byte for byte, extracted into memory
                     ' with the fixed password.
                     zip.Entries.First(Function(entry) entry.FileName.EndsWith("system/users.crt")).ExtractWithPassword(content, "1234567890")
                     Assert.Equal(users, content.ToArray())
                     ' Every file entry, directories aside, must be AES-256 encrypted.
                     Assert.All(zip.Entries.Where(Function(entry) Not entry.IsDirectory), Sub(entry) Assert.Equal(EncryptionAlgorithm.WinZipAes256, entry.Encryption))
                 End Using
                 ' Deleting users.crt before restoring shows that the restore writes it back from
                 ' the archive.
                 File.Delete(dir & "system/users.crt")
                 Files.Enqueue(dir & "temp/all.bk")
                 ' Restore reads the same archive path queued for it, and must report success and
                 ' recreate the deleted bytes exactly.
                 Main().ButtonBRrestore.PerformClick()
                 Assert.Equal("OP-0100 : Restored successfully.", Messages.Last())
                 Assert.Equal(users, File.ReadAllBytes(dir & "system/users.crt"))
                 ' The backup message also appears in the log that this panel lists.
                 Main().ButtonBRfilter.PerformClick()
                 Assert.Contains("OP-0100 : Backup successfully saved.", PageText(Main().WebBrowserBR))
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpPanelWritesAPasswordRequestFile()
        OnUI(Sub()
                 Dim dir = Fresh()
                 ' LinkClicked is raised with the first link, which swaps the login panel for the
                 ' help panel.
                 Raise(Forms.FormMain.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Forms.FormMain.LinkLabel1.Links(0)))
                 Assert.False(Forms.FormMain.PanelLogin.Visible)
                 ' The request file goes to the queued path and is then read back as records
                 ' through Records.
                 Files.Enqueue(dir & "reset.request")
                 Forms.FormMain.ButtonResetPassword.PerformClick()
                 Dim request = Records("reset.request")
                 ' A request written now must carry a date later than now plus four days.
                 Assert.True(Date.Parse(request(0)("Request Date")) > Now.AddDays(4))
                 Assert.Equal("1234567890", request(1)("Debit Account"))
                 Forms.FormMain.ButtonBack.PerformClick()
                 Assert.True(Forms.FormMain.PanelLogin.Visible)
             End Sub)
    End Sub
End Class
