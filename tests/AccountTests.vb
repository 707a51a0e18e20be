Imports Ionic.Zip

<Collection("UI")>
Public Class AccountTests

    ''' <summary>
    ''' Fills both password boxes of the FormCP and presses Save. f must be a FormCP or CType throws
    ''' InvalidCastException. A rejected save has to leave the dialog open, because the test calls
    ''' this again on the same form to retry.
    ''' </summary>
    Private Shared Sub ChangePassword(f As Form, password As String, again As String)
        Dim cp = CType(f, FormCP)
        cp.TextBoxPassword.Text = password
        cp.TextBoxPasswordAgain.Text = again
        cp.ButtonSave.PerformClick()
    End Sub

    <Fact>
    Public Sub FirstLoginChangesThePasswordOnce()
        OnUI(Sub()
                 Fresh("ann", "ann12345", "Admin")
                 ' With cp.crt removed, the test expects this login to open FormCP before Main,
                 ' which is the dialog the handler below drives.
                 File.Delete(root & "system/cp.crt")
                 Dialogs.Enqueue(Sub(f)
                                     ' "short1" has only 6 characters, below the 8-16 range, so it
                                     ' is refused.
                                     ChangePassword(f, "short1", "short1")
                                     Assert.Equal("USER-0007 : Password has to be 8- 16 alphanumeric characters.", Messages.Last())
                                     ' "lettersonly" has 11 characters, inside the length range,
                                     ' yet it gets the same refusal, so length alone does not pass
                                     ' the rule.
                                     ChangePassword(f, "lettersonly", "lettersonly")
                                     Assert.Equal("USER-0007 : Password has to be 8- 16 alphanumeric characters.", Messages.Last())
                                     ' The two entries differ only in their last digit, which is
                                     ' enough to be refused as a mismatch.
                                     ChangePassword(f, "newpass99", "newpass98")
                                     Assert.Equal("USER-0005 : New Password and Confirm New Password have to be same.", Messages.Last())
                                     ChangePassword(f, "newpass99", "newpass99")
                                 End Sub)
                 Login("ann", "ann12345")
                 Assert.Equal("CP-0011 : Password successfully changed.", Messages.Last())
                 Assert.True(Main().Visible)
                 Dim user = Records("system\users.crt").Single()
                 ' The password is stored exactly as typed, and role and status are unchanged.
                 ' Last Make Username reads "admin", not "ann".
                 Assert.Equal({"newpass99", "Admin", "Active", "admin"}, {user("Password"), user("Role"), user("Status"), user("Last Make Username")})
                 Main().logout()
                 ' After the change, the old password no longer logs in.
                 Login("ann", "ann12345")
                 Assert.Equal("MAIN-0002 : Invalid username and/ or password.", Messages.Last())
                 ' This handler fails the test if FormCP opens again. Assert.Single below shows it
                 ' was never taken, so the change is forced only once. Clear then removes it so it
                 ' cannot act on a later dialog.
                 Dialogs.Enqueue(Sub(f) Throw New Exception("FormCP forced again"))
                 Login("ann", "newpass99")
                 Assert.Single(Dialogs)
                 Dialogs.Clear()
                 Assert.True(Main().Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheForcedChangeLogsOut()
        OnUI(Sub()
                 Fresh("ann", "ann12345", "Admin")
                 File.Delete(root & "system/cp.crt")
                 ' Button1 leaves FormCP without saving. The asserts show this ends the session:
                 ' there is no current user, FormMain shows again, and no ann.pid is left.
                 Dialogs.Enqueue(Sub(f) CType(f, FormCP).Button1.PerformClick())
                 Login("ann", "ann12345")
                 Assert.Equal("", current_username)
                 Assert.True(Forms.FormMain.Visible)
                 Assert.False(File.Exists(root & "system/ann.pid"))
             End Sub)
    End Sub

    <Fact>
    Public Sub IdleSessionAsksForThePasswordAgain()
        OnUI(Sub()
                 Fresh("ann", "ann12345", "Admin")
                 Login("ann", "ann12345")
                 ' Moving the login time 61 minutes back makes the session count as idle on the
                 ' next tick.
                 current_logintime = Now.AddMinutes(-61)
                 ' Raise runs the timer's tick handler at once instead of waiting for the
                 ' interval.
                 Raise(Main().TimerPid, "OnTick", EventArgs.Empty)
                 Assert.False(Main().Visible)
                 Dim session = Forms.FormSession
                 Assert.True(session.Visible)
                 session.TextBoxPassword.Text = "wrong"
                 session.ButtonContinue.PerformClick()
                 Assert.False(Main().Visible)
                 session.TextBoxPassword.Text = "ann12345"
                 session.ButtonContinue.PerformClick()
                 Assert.True(Main().Visible)
                 Assert.False(session.Visible)
                 ' A tick right after Continue leaves Main shown, so a correct password restarts
                 ' the idle clock.
                 Raise(Main().TimerPid, "OnTick", EventArgs.Empty)
                 Assert.True(Main().Visible)
                 current_logintime = Now.AddMinutes(-61)
                 Raise(Main().TimerPid, "OnTick", EventArgs.Empty)
                 ' Closing the session dialog instead of continuing logs the user out. DoEvents
                 ' lets the queued close work run before the asserts.
                 session.Close()
                 Application.DoEvents()
                 Assert.True(Forms.FormMain.Visible)
                 Assert.Equal("", current_username)
             End Sub)
    End Sub

    <Fact>
    Public Sub UpgradeBacksUpRootAndPutsThePackageInIt()
        OnUI(Sub()
                 Dim dir = Fresh("ann", "ann12345", "Admin")
                 ' The same zippassword value encrypts the package here and is the one the upgrade
                 ' reads it with.
                 zippassword = "package-secret"
                 File.WriteAllText(dir & "lib.dll", "old library")
                 ' A Guid file name keeps runs from clashing in the shared temp folder.
                 Dim package = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
                 Using zip As New ZipFile()
                     zip.Password = zippassword
                     ' The form reads version.txt and updatelog.txt to fill LabelVersion and
                     ' TextBoxLog, as asserted in the handler.
                     zip.AddEntry("version.txt", "9.1.0.0")
                     zip.AddEntry("updatelog.txt", "Faster reports")
                     zip.AddEntry("lib.dll", "new library")
                     zip.AddEntry("docs/readme.txt", "hello")
                     zip.Save(package)
                 End Using
                 Dialogs.Enqueue(Sub(f)
                                     Dim upgrade = CType(f, FormUpdate1)
                                     ' The queued path is what the browse button picks, so it must
                                     ' be enqueued before the click.
                                     Files.Enqueue(package)
                                     upgrade.ButtonBrowse.PerformClick()
                                     Assert.Contains("9.1.0.0", upgrade.LabelVersion.Text)
                                     Assert.Equal("Faster reports", upgrade.TextBoxLog.Text)
                                     upgrade.ButtonUpgrade.PerformClick()
                                 End Sub)
                 Forms.FormMain.ButtonUpgradeSystem.PerformClick()
                 Assert.StartsWith("UPG-0011", Messages.Last())
                 ' The package's lib.dll replaces the old one, the old one is kept as lib.dll.old,
                 ' and the nested docs entry is unpacked with its folder.
                 Assert.Equal("new library", File.ReadAllText(dir & "lib.dll"))
                 Assert.Equal("old library", File.ReadAllText(dir & "lib.dll.old"))
                 Assert.Equal("hello", File.ReadAllText(dir & "docs/readme.txt"))
                 ' The upgrade leaves exactly one backup of root in temp; Single fails on none or
                 ' several.
                 Dim backup = Directory.GetFiles(dir & "temp", "*backup_ralmelix_UPGRADE*").Single()
                 Using zip = ZipFile.Read(backup)
                     ' Every file entry in the backup is WinZip AES-256 encrypted. Directory
                     ' entries are skipped.
                     Assert.All(zip.Entries.Where(Function(entry) Not entry.IsDirectory), Sub(entry) Assert.Equal(EncryptionAlgorithm.WinZipAes256, entry.Encryption))
                 End Using

                 ' fixed.crt is removed so the restore can be shown to bring it back, as checked
                 ' at the end.
                 File.Delete(dir & "system/fixed.crt")
                 Login("ann", "ann12345")
                 Press(Main().LabelBR)
                 ' The restore button takes its file from this queue, so the backup made by the
                 ' upgrade is what gets restored.
                 Files.Enqueue(backup)
                 Main().ButtonBRrestore.PerformClick()
                 Assert.Equal("OP-0100 : Restored successfully.", Messages.Last())
                 Assert.True(File.Exists(dir & "system/fixed.crt"))
             End Sub)
    End Sub
End Class
