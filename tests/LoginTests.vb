''' <summary>
''' Covers logging in and out, refused credentials, duplicate sessions and loading a profile file at
''' the login screen. Each test starts from Fresh and reads its outcome from Messages, from files
''' under the root and from form visibility.
''' </summary>
<Collection("UI")>
Public Class LoginTests

    <Fact>
    Public Sub UserLogsInAndSeesTheMainWindow()
        OnUI(Sub()
                 Fresh("alice", "secret123", "Admin")
                 Login("alice", "secret123")
                 Assert.True(Main().Visible)
                 Assert.Equal("alice", current_username)
                 ' A pid file named after the user exists while the session is open.
                 Assert.True(File.Exists(root & "system/alice.pid"))
                 Dim loginScreen = Forms.FormMain
                 Press(Main().LabelLogout)
                 ' Lets the UI work queued by the logout run before the login form's visibility is
                 ' checked.
                 Application.DoEvents()
                 Assert.True(loginScreen.Visible)
                 Login("alice", "secret123")
                 ' Closing the main window also disposes the login form kept above.
                 Main().Close()
                 Assert.True(loginScreen.IsDisposed)
             End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndSecondLoginAreRefused()
        OnUI(Sub()
                 Fresh("alice", "secret123", "Admin")
                 Login("alice", "wrong")
                 Assert.Equal("MAIN-0002 : Invalid username and/ or password.", Messages.Last())
                 Login("alice", "secret123")
                 ' The first session is still open, so this second login is the duplicate that
                 ' gets MAIN-0003.
                 Login("alice", "secret123")
                 Assert.Equal("MAIN-0003 : Duplicate Login. Please log out from another computer.", Messages.Last())
             End Sub)
    End Sub
    <Fact>
    Public Sub ProfileOfAnotherAccountIsRefusedAtInitialisation()
        OnUI(Sub()
                 Dim dir = Fresh()
                 Dim before = File.ReadAllBytes(dir & "system/fixed.crt")
                 ' A Fixed Values profile with debit account 999 must be refused. fixed.crt must
                 ' keep the bytes read before the attempt.
                 fw.InsertRecord(dir & "other.crt", New Dictionary(Of String, String) From {{"Type", "Fixed Values"}, {"Debit Account", "999"}, {"Client ID", "1"}})
                 Files.Enqueue(dir & "other.crt")
                 Forms.FormMain.Button2.PerformClick()
                 Assert.Equal("MAIN-0004 : Invalid file.", Messages.Last())
                 Assert.Equal(before, File.ReadAllBytes(dir & "system/fixed.crt"))
             End Sub)
    End Sub
End Class
