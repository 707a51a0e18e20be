''' <summary>
''' Tests for the admin screens and for how role permissions shape what a user sees. They add and
''' edit users from the user list in WebBrowserAS, add and edit roles through FormRole, refuse bad
''' role names, and check the menu a role produces. Each test runs inside OnUI. It seeds a fresh
''' root with Fresh (username, password, role triples) and SeedRole, logs in, and then clicks an
''' element that opens a dialog. The handler for that dialog is placed in Dialogs before the click.
''' Results are read back from Messages, from Records of the .crt files and from the page text.
''' </summary>
<Collection("UI")>
Public Class AdminTests

    <Fact>
    Public Sub UserListUpdateButtonEditsTheUser()
        OnUI(Sub()
                 Fresh("admin", "admin123", "Admin", "bob", "bob12345", "Clerk")
                 ' Permissions are stored as concatenated {token} strings; here Clerk holds one
                 ' token.
                 SeedRole("Clerk", "{CheckBoxRv}")
                 Login("admin", "admin123")
                 Press(Main().LabelAS)
                 Assert.Contains("bob", PageText(Main().WebBrowserAS))
                 Dialogs.Enqueue(Sub(f)
                                     Dim user = CType(f, FormUser)
                                     Assert.Equal("bob", user.TextBoxUsername.Text)
                                     ' Unchecking CheckBox2 makes the saved status Inactive, as
                                     ' the record check below shows.
                                     user.CheckBox2.Checked = False
                                     user.ButtonSave.PerformClick()
                                 End Sub)
                 ' IdByName finds the id of bob's updateuser element in the page so that exact
                 ' link is clicked.
                 ClickElement(Main().WebBrowserAS, IdByName(Main().WebBrowserAS, "updateuser", "bob"))
                 Assert.Equal("Inactive", Records("system\users.crt").Single(Function(r) r("Username") = "bob")("Status"))
                 ' The user list in the page is redrawn after the save and shows the new status.
                 Assert.Contains("Inactive", PageText(Main().WebBrowserAS))
             End Sub)
    End Sub

    <Fact>
    Public Sub UserAddedByFormUserLogsIn()
        OnUI(Sub()
                 Fresh("admin", "admin123", "Admin")
                 SeedRole("Clerk", "{CheckBoxRv}")
                 Login("admin", "admin123")
                 Press(Main().LabelAS)
                 Dialogs.Enqueue(Sub(f)
                                     Dim user = CType(f, FormUser)
                                     user.TextBoxUsername.Text = "carol"
                                     user.TextBoxPassword.Text = "short"
                                     user.TextBoxPasswordAgain.Text = "short"
                                     user.ComboBox1.SelectedItem = "Clerk"
                                     user.ButtonSave.PerformClick()
                                     ' "short" has 5 characters and is refused. The dialog stays
                                     ' open, so the same handler fixes the passwords and saves
                                     ' again.
                                     Assert.Equal("USER-0007 : Password has to be 8- 16 alphanumeric characters.", Messages.Last())
                                     user.TextBoxPassword.Text = "carol1234"
                                     user.TextBoxPasswordAgain.Text = "carol1234"
                                     user.ButtonSave.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserAS, "adduser")
                 Assert.Equal("USER-0011 : Username successfully saved.", Messages.Last())
                 Main().logout()
                 ' carol gets a cp.crt row before her first login. No FormCP handler is queued,
                 ' and the test expects Main to open directly.
                 Seed("system\cp.crt", {"Username", "carol"})
                 Login("carol", "carol1234")
                 Assert.Equal("carol", current_username)
                 Assert.True(Main().Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub AddRoleThenUpdateRoleKeepsItsPermissions()
        OnUI(Sub()
                 Fresh("admin", "admin123", "Admin")
                 Login("admin", "admin123")
                 Press(Main().LabelAS)
                 Main().ButtonASRole.PerformClick()
                 Dialogs.Enqueue(Sub(f)
                                     Dim role = CType(f, FormRole)
                                     role.TextBoxRole.Text = "Clerk"
                                     role.CheckBoxRv.Checked = True
                                     role.CheckBoxMFv.Checked = True
                                     role.CheckBoxMFae.Checked = True
                                     role.ButtonSave.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserAS, "addrole")
                 Dim saved = Records("system\roles.crt").Single()
                 ' The permission string is built from the checked boxes in the order Rv, MFv,
                 ' MFae, and a new role is saved as Active.
                 Assert.Equal("{CheckBoxRv}{CheckBoxMFv}{CheckBoxMFae}", saved("Permission"))
                 Assert.Equal("Active", saved("Status"))
                 Assert.Contains("Clerk", PageText(Main().WebBrowserAS))

                 Dialogs.Enqueue(Sub(f)
                                     Dim role = CType(f, FormRole)
                                     ' The edit dialog's title carries the role name, and the
                                     ' saved tokens come back as checked boxes.
                                     Assert.Equal("Edit Role - Clerk", role.Text)
                                     Assert.True(role.CheckBoxRv.Checked And role.CheckBoxMFae.Checked)
                                     Assert.False(role.CheckBoxASv.Checked)
                                     role.CheckBoxMFae.Checked = False
                                     ' Clearing CheckBox1 saves the role as Inactive.
                                     role.CheckBox1.Checked = False
                                     role.ButtonSave.PerformClick()
                                 End Sub)
                 ClickElement(Main().WebBrowserAS, IdByName(Main().WebBrowserAS, "updaterole", "Clerk"))
                 saved = Records("system\roles.crt").Single()
                 ' Only the cleared MFae token is dropped; the other tokens keep their order.
                 Assert.Equal("{CheckBoxRv}{CheckBoxMFv}", saved("Permission"))
                 Assert.Equal("Inactive", saved("Status"))
                 ' Last Make Username records the admin who made the edit.
                 Assert.Equal("admin", saved("Last Make Username"))
             End Sub)
    End Sub

    <Fact>
    Public Sub EmptyOrDuplicateRoleNameIsRefused()
        OnUI(Sub()
                 Fresh("admin", "admin123", "Admin")
                 SeedRole("Clerk", "{CheckBoxRv}")
                 Login("admin", "admin123")
                 Press(Main().LabelAS)
                 Main().ButtonASRole.PerformClick()
                 Dialogs.Enqueue(Sub(f)
                                     Dim role = CType(f, FormRole)
                                     ' An empty name is refused as invalid. The existing name
                                     ' "Clerk" is then refused as a duplicate, and Close ends the
                                     ' dialog unsaved. The single record checked below proves
                                     ' neither attempt was written.
                                     role.ButtonSave.PerformClick()
                                     Assert.Equal("ROLE-0002 : Invalid Role.", Messages.Last())
                                     role.TextBoxRole.Text = "Clerk"
                                     role.ButtonSave.PerformClick()
                                     Assert.Equal("ROLE-0001 : Duplicate Role.", Messages.Last())
                                     role.Close()
                                 End Sub)
                 ClickElement(Main().WebBrowserAS, "addrole")
                 Assert.Single(Records("system\roles.crt"))
             End Sub)
    End Sub

    <Fact>
    Public Sub RoleTokensDecideTheMenuAndAnInactiveRoleIsRefused()
        OnUI(Sub()
                 Fresh("admin", "admin123", "Admin", "bob", "bob12345", "Clerk", "eve", "eve12345", "Old")
                 ' Clerk grants Rv, UALv and UALep, while the Old role below is seeded Inactive.
                 SeedRole("Clerk", "{CheckBoxRv}{CheckBoxUALv}{CheckBoxUALep}")
                 SeedRole("Old", "{CheckBoxRv}", "Inactive")
                 Login("bob", "bob12345")
                 ' The visible labels of the left panel, sorted by Top, give the menu text from
                 ' top to bottom.
                 Dim menu = Main().SplitContainer1.Panel1.Controls.OfType(Of Label).Where(Function(l) l.Visible).OrderBy(Function(l) l.Top).Select(Function(l) l.Text).ToList()
                 ' "&&" is how a Label's Text holds a literal ampersand.
                 Assert.Equal({"RALMELIX", "Home", "File Status", "Terms && Conditions", "Log/Report", "Report", "User Activity Log", "Admin Setting", "Change Password", "Logout"}, menu)
                 Press(Main().LabelUAL)
                 ' With UALep granted, the pdf button shows on the activity log page. The Report
                 ' page, granted only Rv, hides its pdf button.
                 Assert.True(Main().ButtonUALpdf.Visible)
                 Press(Main().LabelR)
                 Assert.False(Main().ButtonRpdf.Visible)
                 Main().logout()
                 ' eve's role Old is Inactive, so her valid password still gets the not-authorized
                 ' message.
                 Login("eve", "eve12345")
                 Assert.Equal("You are not authorized.", Messages.Last())
                 Login("admin", "admin123")
                 ' The Admin role shows Admin Setting but not Report.
                 Assert.True(Main().LabelAS.Visible)
                 Assert.False(Main().LabelR.Visible)
             End Sub)
    End Sub
End Class
