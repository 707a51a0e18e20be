<Collection("UI")>
Public Class LoginTests

    <Fact>
    Public Sub UserLogsInAndSeesTheMainWindow()
        OnUI(Sub()
                 Fresh("alice", "secret123", "Admin")
                 Login("alice", "secret123")
                 Assert.True(Main().Visible)
                 Assert.Equal("alice", current_username)
                 Assert.True(File.Exists(root & "system/alice.pid"))
             End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndSecondLoginAreRefused()
        OnUI(Sub()
                 Fresh("alice", "secret123", "Admin")
                 Login("alice", "wrong")
                 Assert.Equal("MAIN-0002 : Invalid username and/ or password.", Messages.Last())
                 Login("alice", "secret123")
                 Login("alice", "secret123")
                 Assert.Equal("MAIN-0003 : Duplicate Login. Please log out from another computer.", Messages.Last())
             End Sub)
    End Sub
End Class
