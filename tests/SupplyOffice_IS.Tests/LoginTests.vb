''' <summary>
''' Drives the login form and the authorization dialog through the UI helper, then checks the result
''' both on screen and in tbl_users. Logging in as admin fills the main form's user label and role
''' and enables its menus. Logging out from the main menu, confirmed with Yes, reverses each of
''' these and opens the login form again. A wrong or empty password leaves the menus disabled.
''' Authorization shows the bare role name for a correct password and an empty label otherwise.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub AdministratorLogsInAndOut()
        UI.Fresh(loggedIn:=False)
        Assert.Empty(UI.LogIn("admin", "admin123"))
        Assert.Equal("admin", UI.Run(Function() Forms.frmMain.lblUsername.Text))
        Assert.Equal("Administrator:", UI.Run(Function() Forms.frmMain.TSRole.Text))
        Assert.True(UI.Run(Function() Forms.frmMain.ftFile.Enabled AndAlso Forms.frmMain.ftView.Enabled AndAlso Forms.frmMain.UserToolStripMenuItem.Enabled))
        Assert.True(CBool(Db.Scalar("Select is_logged_in from tbl_users where user_name = 'admin'")))

        UI.Answer(Sub() Forms.frmMain.LoginToolStripMenuItem.PerformClick(), "Yes")
        Assert.Equal("User Role:", UI.Run(Function() Forms.frmMain.TSRole.Text))
        Assert.False(UI.Run(Function() Forms.frmMain.ftFile.Enabled))
        Assert.NotNull(UI.FindForm("frmLogin"))
        Assert.False(CBool(Db.Scalar("Select is_logged_in from tbl_users where user_name = 'admin'")))
    End Sub

    <Fact>
    Public Sub WrongPasswordAndEmptyFieldAreRefused()
        UI.Fresh(loggedIn:=False)
        Assert.Equal({"Invalid user name or password."}, UI.LogIn("admin", "wrong"))
        Assert.Equal({"Please enter your user name and password."}, UI.LogIn("admin", ""))
        Assert.DoesNotContain("Administrator", UI.Run(Function() Forms.frmMain.TSRole.Text))
        Assert.False(UI.Run(Function() Forms.frmMain.ftFile.Enabled))
    End Sub
End Class

Public Class AuthorizationTests
    <Fact>
    Public Sub AuthorizationGivesTheBareRoleOrNothing()
        UI.Fresh()
        ' The password column holds the Base64 of the password's UTF-8 bytes, so the row is
        ' inserted in that form for the dialog to accept "pw" against it.
        Db.Exec("Insert into tbl_users (user_name, user_password, user_roles) values ('boss', @p0, 'Supervisor')", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("pw")))
        UI.Answer(Sub() Forms.frmAuthorization.ShowDialog(), UI.Authorize("boss", "pw"))
        Assert.Equal("Supervisor", UI.Run(Function() Forms.frmAuthorization.lblRole.Text))
        UI.Answer(Sub() Forms.frmAuthorization.ShowDialog(), UI.Authorize("boss", "nope"))
        Assert.Equal("", UI.Run(Function() Forms.frmAuthorization.lblRole.Text))
    End Sub
End Class
