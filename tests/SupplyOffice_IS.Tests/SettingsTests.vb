Imports System.IO
Imports MySql.Data.MySqlClient
Imports SupplyOffice_IS

''' <summary>The Setting and Help menus of frmMain, used as a user does.</summary>
Public Class SettingsTests

    ''' <summary>An answer for a modal dialog of type T: fills it as the user does.</summary>
    Private Shared Function Dialog(Of T As Form)(fill As Action(Of T)) As Action(Of Form)
        ' The cast makes a dialog of any other type fail the test with an invalid cast, rather
        ' than having its controls filled.
        Return Sub(f) fill(CType(f, T))
    End Function

    ''' <summary>Clicks a cell of the row, then the button, as the user does.</summary>
    Private Shared Function Click(grid As DataGridView, row As Integer, button As Button) As Action
        Return Sub()
                   ' The current cell is set on the first visible column because a DataGridView
                   ' refuses to make a hidden cell current, and a grid's first column may be
                   ' hidden.
                   grid.CurrentCell = grid.Rows(row).Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
                   ' The button is clicked only after the row is current, so edit and delete act
                   ' on the row chosen by index.
                   button.PerformClick()
               End Sub
    End Function

    Private Shared Function Column(grid As DataGridView, index As Integer) As String()
        ' Reads one column of every grid row, top to bottom, so assertions can compare whole lists
        ' in display order.
        Return UI.Run(Function() grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray())
    End Function

    ''' <summary>Runs body with this user logged in, then logs out so the next test gets the Administrator.</summary>
    Private Shared Sub AsUser(user As String, role As String, body As Action)
        UI.Fresh(loggedIn:=False)
        ' The password column is seeded with the Base64 of the UTF-8 bytes of "pw". The seeded
        ' rows in the later tests reuse this encoding, so every account made this way logs in with
        ' "pw".
        Db.Exec("Insert into tbl_users (user_name, user_password, user_roles) values (@p0, @p1, @p2)", user, Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("pw")), role)
        ' The test stops here unless this call gives back an empty result.
        Assert.Empty(UI.LogIn(user, "pw"))
        Try
            ' The body runs while the new account is logged in. The Finally block runs even when
            ' an assertion inside it fails.
            body()
        Finally
            UI.Fresh(loggedIn:=False)
        End Try
    End Sub

    Private Shared Function Online(sql As String) As DataTable
        ' The connection string comes from the "onlineconn" application setting, so these queries
        ' use a different database from the Db calls.
        Return Db.QueryOn(Configuration.ConfigurationManager.AppSettings("onlineconn"), sql)
    End Function

    <Fact>
    Public Sub SuppliersAreAddedEditedAndDeleted()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.SupplierToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmSupplier"), frmSupplier)
        For Each name In {"Acme Trading", "Banaue Hardware"}
            Assert.Equal({"Supplier information successfully saved"}, UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmNewSupplier)(Sub(d)
                d.txtName.Text = name
                d.txtAddress.Text = "Lagawe"
                d.btnSave.PerformClick()
            End Sub)))
        Next
        ' The grid lists suppliers in insertion order, so row 1 is Banaue Hardware when the edit
        ' below runs.
        Assert.Equal({"Acme Trading", "Banaue Hardware"}, Column(list.DGSupplier, 0))
        UI.Answer(Click(list.DGSupplier, 1, list.btnEdit), Dialog(Of frmNewSupplier)(Sub(d)
            d.TxtContact.Text = "Juan"
            d.btnSave.PerformClick()
        End Sub))
        ' The edit is checked in the table by name, which shows that the dialog kept the other
        ' fields of the selected row.
        Assert.Equal("Juan", Db.Scalar("Select contact from tbl_supplier where name = 'Banaue Hardware'"))
        ' Row 0 is Acme Trading, and the "Yes" answers the delete confirmation.
        UI.Answer(Click(list.DGSupplier, 0, list.btnDelete), "Yes")
        Assert.Equal({"Banaue Hardware"}, Column(list.DGSupplier, 0))
    End Sub

    <Fact>
    Public Sub UsersAreAddedGivenANewPasswordAndDeleted()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.UserToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmUsers"), frmUsers)
        For Each user In {"maria", "pedro"}
            Assert.Equal({"User account successfully saved."}, UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmAddUsers)(Sub(d)
                d.txtUsername.Text = user
                d.txtPass.Text = "secret"
                d.txtRetype.Text = "secret"
                d.CBRole.Text = "Supply Officer"
                d.btnSave.PerformClick()
            End Sub)))
        Next
        ' The existing admin account comes first, and the two new users follow in the order they
        ' were added.
        Assert.Equal({"admin", "maria", "pedro"}, Column(list.DGUsers, 0))
        Assert.Equal("secret", Column(list.DGUsers, 2)(1))
        Assert.Equal("******", UI.Run(Function() list.DGUsers.Rows(1).Cells(2).FormattedValue))
        UI.Answer(Click(list.DGUsers, 1, list.btnEdit), Dialog(Of frmAddUsers)(Sub(d)
            ' Editing row 1 must open the dialog already filled with that row's user name.
            Assert.Equal("maria", d.txtUsername.Text)
            d.txtPass.Text = "newpass"
            d.txtRetype.Text = "newpass"
            d.btnSave.PerformClick()
        End Sub))
        ' The role is looked up with the new password, which proves that the password change was
        ' saved and the role kept.
        Assert.Equal("Supply Officer", UI.Run(Function() New clsUsers().UserRole("maria", "newpass")))
        ' Row 2 is pedro, so only admin and maria remain.
        UI.Answer(Click(list.DGUsers, 2, list.btnDelete), "Yes")
        Assert.Equal({"admin", "maria"}, Column(list.DGUsers, 0))
    End Sub

    <Fact>
    Public Sub OfficesAreAddedEditedAndDeleted()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.OfficeToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmOffice"), frmOffice)
        ' Edit with no row selected is refused with a message, checked here while the grid is
        ' still empty.
        Assert.Equal({"Please select a record first"}, UI.Answer(Sub() list.btnEdit.PerformClick()))
        For Each office In {"Registrar", "Accounting"}
            Assert.Equal({"Office information successfully saved"}, UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmNewOffice)(Sub(d)
                d.txtDiv.Text = "Administration"
                d.txtOffice.Text = office
                d.btnSave.PerformClick()
            End Sub)))
        Next
        UI.Answer(Click(list.DGOffice, 1, list.btnEdit), Dialog(Of frmNewOffice)(Sub(d)
            d.txtOffice.Text = "Budget"
            d.btnSave.PerformClick()
        End Sub))
        ' Column 1 holds the office name. Row 1, Accounting, was renamed to Budget in place.
        Assert.Equal({"Registrar", "Budget"}, Column(list.DGOffice, 1))
        UI.Answer(Click(list.DGOffice, 0, list.btnDelete), "Yes")
        ' Deleting row 0 removes Registrar.
        Assert.Equal({"Budget"}, Column(list.DGOffice, 1))
    End Sub

    <Fact>
    Public Sub PropertyTypesAreAddedEditedAndDeleted()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.SuppliesPropertyTypeToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmSupplyType"), frmSupplyType)
        For Each type In {"10-Office Supplies", "20-IT Equipment"}
            UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmNewPropertyType)(Sub(d)
                ' Each new dialog must open with an empty code, even on the second pass after "10"
                ' was saved.
                Assert.Equal("", d.txtCode.Text)
                ' Splitting on the dash turns "10-Office Supplies" into code "10" and type "Office
                ' Supplies".
                d.txtCode.Text = type.Split("-"c)(0)
                d.txtType.Text = type.Split("-"c)(1)
                ' A code starting with "10" gets item type Supply, so "20-IT Equipment" gets PPE.
                d.CBItemType.Text = If(type.StartsWith("10"), "Supply", "PPE")
                d.btnSave.PerformClick()
            End Sub))
        Next
        UI.Answer(Click(list.DGType, 1, list.btnEdit), Dialog(Of frmNewPropertyType)(Sub(d)
            Assert.Equal("PPE", d.CBItemType.Text)
            d.txtCode.Text = "21"
            d.btnSave.PerformClick()
        End Sub))
        Assert.Equal({"10", "21"}, Column(list.DGType, 0))
        Assert.Equal("PPE", Db.Scalar("Select item_type from tbl_property_type where no = '21'"))
        UI.Answer(Click(list.DGType, 0, list.btnDelete), "Yes")
        ' After row 0 (code 10) is deleted, the only type name left is IT Equipment.
        Assert.Equal({"IT Equipment"}, Column(list.DGType, 1))
    End Sub

    <Fact>
    Public Sub EmployeesAreAddedFoundEditedAndDeleted()
        UI.Fresh()
        ' Offices are seeded straight into the table, so the employee dialog's office list must
        ' show them in this order.
        Db.Exec("Insert into tbl_office (division, office) values ('Administration', 'Registrar'), ('Administration', 'Accounting')")
        UI.Answer(Sub() Forms.frmMain.EmployeesToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmEmpList"), frmEmpList)
        For Each emp In {"E-1 Ana Cruz", "E-2 Ben Reyes"}
            UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmEmployee)(Sub(d)
                Assert.Equal({"Registrar", "Accounting"}, d.cbOffice.Items.Cast(Of String).ToArray())
                ' Characters 0 to 2 give the ID, for example "E-1", and everything after the space
                ' at index 3 gives the name, "Ana Cruz".
                d.txtID.Text = emp.Substring(0, 3)
                d.txtName.Text = emp.Substring(4)
                d.txtDesignation.Text = "Clerk"
                d.cbOffice.Text = "Registrar"
                d.btnSave.PerformClick()
            End Sub))
        Next
        Assert.Equal({"E-1", "E-2"}, Column(list.DGEmp, 0))
        UI.Run(Sub()
                   ' Searching "Reyes" leaves Ben Reyes as row 0, so the edit and delete below act
                   ' on E-2 and not on E-1.
                   list.txtSearch.Text = "Reyes"
                   list.btnSearch.PerformClick()
               End Sub)
        UI.Answer(Click(list.DGEmp, 0, list.btnEdit), Dialog(Of frmEmployee)(Sub(d)
            Assert.Equal("E-2", d.txtID.Text)
            d.cbOffice.Text = "Accounting"
            d.btnSave.PerformClick()
        End Sub))
        ' The change of office is checked in tbl_emp, keyed by the ID the dialog showed.
        Assert.Equal("Accounting", Db.Scalar("Select office from tbl_emp where id_number = 'E-2'"))
        UI.Answer(Click(list.DGEmp, 0, list.btnDelete), "Yes")
        ' Repeating the same search after the delete must find no rows.
        UI.Run(Sub() list.btnSearch.PerformClick())
        Assert.Equal(0, UI.Run(Function() list.DGEmp.Rows.Count))
        ' After Button1 is clicked, the grid must list E-1 alone.
        UI.Run(Sub() list.Button1.PerformClick())
        Assert.Equal({"E-1"}, Column(list.DGEmp, 0))
    End Sub

    <Fact>
    Public Sub ServerConnectionShowsTestsSyncsAndSaves()
        UI.Fresh()
        ' Both online items start at quantity 10. The queued local rows should add 5 to S-1 and
        ' take 3 from S-2.
        Online("Insert into tbl_items (stock_no, qty) values ('S-1', 10), ('S-2', 10)")
        Db.Exec("Insert into tbl_temp_items (stock_no, qty, operation) values ('S-1', 5, 'Add'), ('S-2', 3, 'Delete')")
        Dim shown = UI.Answer(Sub() Forms.frmMain.ServerConnectionToolStripMenuItem.PerformClick(), Dialog(Of frmServer)(Sub(d)
            Dim local As New MySqlConnectionStringBuilder(Db.ConnectionString)
            ' The dialog must come up filled with the server, database and user of the local
            ' connection string.
            Assert.Equal({local.Server, local.Database, local.UserID}, {d.txtServerName.Text, d.txtDB.Text, d.txtUser.Text})
            ' The main-database box must show the database named in the online setting.
            Assert.Equal(New MySqlConnectionStringBuilder(Configuration.ConfigurationManager.AppSettings("onlineconn")).Database, d.txtDBMain.Text)
            ' The steps run in order: test the connection, sync, unlock for editing, then save.
            ' Editing must enable the campus box, and saving must disable it again.
            d.btnTestConn.PerformClick()
            d.btnSync.PerformClick()
            d.btnEdit.PerformClick()
            Assert.True(d.txtCampus.Enabled)
            d.btnSave.PerformClick()
            Assert.False(d.txtCampus.Enabled)
            d.Close()
        End Sub))
        ' The expected list has only these two messages, in this order, so the sync step must not
        ' add one of its own.
        Assert.Equal({"Online and Local Server connection successful", "Server connection settings saved"}, shown)
        ' Sync applied the queue: S-1 became 10 + 5 = 15 and S-2 became 10 − 3 = 7.
        Assert.Equal({15, 7}, Online("Select qty from tbl_items order by stock_no").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' Sync must also empty the local queue table.
        Assert.Equal(0L, CLng(Db.Scalar("Select count(*) from tbl_temp_items")))
    End Sub

    <Fact>
    Public Sub CheckForUpdateSaysTheProgramIsNotNetworkDeployed()
        UI.Fresh()
        Assert.Equal({"This application is not network deployed and cannot check for updates."},
                     UI.Answer(Sub() Forms.frmMain.CheckForUpdateToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub AboutOpensTheDesignWindow()
        UI.Fresh()
        ' About first opens a login dialog. After it is cancelled, the frmMainDesign window must
        ' still be visible.
        UI.Answer(Sub() Forms.frmMain.tsmiAbout.PerformClick(), Dialog(Of frmLogin)(Sub(d) d.btnCancel.PerformClick()))
        Assert.True(UI.Run(Function() UI.FindForm("frmMainDesign").Visible))
    End Sub

    <Fact>
    Public Sub UserManualOpensThePdf()
        UI.Fresh()
        ' a recording xdg-open on PATH stands for the desktop's PDF viewer
        Dim bin = Path.Combine(Path.GetTempPath(), "so_xdg")
        Directory.CreateDirectory(bin)
        Dim opened = Path.Combine(bin, "opened")
        ' Deleting the old record keeps a result left by an earlier run from passing the wait
        ' below.
        File.Delete(opened)
        ' The fake xdg-open writes the absolute path of its first argument to the file named
        ' opened. Because readlink -f resolves relative paths, the file can be read after the
        ' working directory is restored.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "readlink -f ""$1"" > " & opened & vbLf)
        ' Without the execute bit the shell could not run the script.
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Dim path0 = Environment.GetEnvironmentVariable("PATH")
        Dim dir0 = Environment.CurrentDirectory
        Try
            ' Putting bin first on PATH makes the fake xdg-open be found before any real one.
            Environment.SetEnvironmentVariable("PATH", bin & ":" & path0)
            Environment.CurrentDirectory = Path.Combine(UI.Repo, "src")
            ' The click must show no message box.
            Assert.Empty(UI.Answer(Sub() Forms.frmMain.UserManualToolStripMenuItem.PerformClick()))
            ' The result file may appear only after the click returns, so the test polls until the
            ' file exists and is not empty, with 10 as the limit.
            UI.WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllText(opened) <> "", 10)
        Finally
            ' PATH and the working directory are restored even if the test fails, so later tests
            ' run with the original settings.
            Environment.SetEnvironmentVariable("PATH", path0)
            Environment.CurrentDirectory = dir0
        End Try
        Dim pdf = File.ReadAllText(opened).Trim()
        Assert.Equal("Software Documentation Supply Office.pdf", Path.GetFileName(pdf))
        ' Every PDF file begins with the "%PDF" header, which confirms that a real PDF was opened.
        Assert.StartsWith("%PDF", File.ReadAllText(pdf))
    End Sub

    <Fact>
    Public Sub SupplyOfficerNeedsAnAdministratorOrSupervisorToEditOrDelete()
        AsUser("officer", "Supply Officer", Sub()
            ' Both rows share @p0, so clerk (Client) and boss (Supervisor) log in with "pw" just
            ' like officer.
            Db.Exec("Insert into tbl_users (user_name, user_password, user_roles) values ('clerk', @p0, 'Client'), ('boss', @p0, 'Supervisor')", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("pw")))
            Db.Exec("Insert into tbl_office (division, office) values ('Administration', 'Registrar'), ('Administration', 'Accounting')")
            UI.Answer(Sub() Forms.frmMain.OfficeToolStripMenuItem.PerformClick())
            Dim list = CType(UI.FindForm("frmOffice"), frmOffice)
            ' Authorization by a Client account is refused.
            Assert.Equal({"Entered user account does not enough permission to continue the operation"},
                         UI.Answer(Click(list.DGOffice, 0, list.btnEdit), UI.Authorize("clerk", "pw")))
            ' The Supply Officer cannot approve its own request.
            Assert.Equal({"Entered user account does not enough permission to continue the operation"},
                         UI.Answer(Click(list.DGOffice, 0, list.btnDelete), UI.Authorize("officer", "pw")))
            ' A Supervisor's approval plus "Yes" deletes row 0, Registrar.
            UI.Answer(Click(list.DGOffice, 0, list.btnDelete), UI.Authorize("boss", "pw"), "Yes")
            Assert.Equal({"Accounting"}, Column(list.DGOffice, 1))
        End Sub)
    End Sub

    <Fact>
    Public Sub EmptyRequiredFieldsAreRefused()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.OfficeToolStripMenuItem.PerformClick())
        UI.Answer(Sub() Forms.frmMain.SupplierToolStripMenuItem.PerformClick())
        Dim offices = CType(UI.FindForm("frmOffice"), frmOffice)
        Dim suppliers = CType(UI.FindForm("frmSupplier"), frmSupplier)
        Assert.Equal({"Please fill up the form properly."}, UI.Answer(Sub() offices.btnNew.PerformClick(), Dialog(Of frmNewOffice)(Sub(d)
            d.txtOffice.Text = "Registrar"
            d.btnSave.PerformClick()
            Assert.True(d.Visible)
            d.btnCancel.PerformClick()
        End Sub)))
        ' A supplier without a name is refused in the same way.
        Assert.Equal({"Please fill up the form properly."}, UI.Answer(Sub() suppliers.btnNew.PerformClick(), Dialog(Of frmNewSupplier)(Sub(d)
            d.txtAddress.Text = "Lagawe"
            d.btnSave.PerformClick()
            d.btnCancel.PerformClick()
        End Sub)))
        ' The two counts are added together in one query, and neither refused dialog may have
        ' saved a row.
        Assert.Equal(0L, CLng(Db.Scalar("Select (Select count(*) from tbl_office) + (Select count(*) from tbl_supplier)")))
    End Sub

    <Fact>
    Public Sub UserAccountRulesAreKept()
        UI.Fresh()
        UI.Answer(Sub() Forms.frmMain.UserToolStripMenuItem.PerformClick())
        Dim list = CType(UI.FindForm("frmUsers"), frmUsers)
        ' Adds a Client with password "secret", and cancels the dialog only if a refusal left it
        ' open.
        Dim add = Function(user As String, retype As String) UI.Answer(Sub() list.btnNew.PerformClick(), Dialog(Of frmAddUsers)(Sub(d)
            d.txtUsername.Text = user
            d.txtPass.Text = "secret"
            d.txtRetype.Text = retype
            d.CBRole.Text = "Client"
            d.btnSave.PerformClick()
            If d.Visible Then d.btnCancel.PerformClick()
        End Sub))
        ' A retype of "secre" differs from "secret" and is rejected.
        Assert.Equal({"Passwords do not match. Please retype the password."}, add("maria", "secre"))
        ' The name admin already exists and is rejected.
        Assert.Equal({"User name already exists. Please enter another user name."}, add("admin", "secret"))
        ' Row 0 is the administrator, and deleting it is refused outright with no confirmation.
        Assert.Equal({"Unable to delete administrator account. Please contact your IT department."}, UI.Answer(Click(list.DGUsers, 0, list.btnDelete)))
        ' Only the admin row remains after the three refusals.
        Assert.Equal(1L, CLng(Db.Scalar("Select count(*) from tbl_users")))

        AsUser("officer", "Supply Officer", Sub()
            UI.Answer(Sub() Forms.frmMain.UserToolStripMenuItem.PerformClick())
            list = CType(UI.FindForm("frmUsers"), frmUsers)
            ' A Supply Officer cannot add users.
            Assert.Equal({"Insufficient administrative privileges. Contact your IT staff."}, UI.Answer(Sub() list.btnNew.PerformClick()))
            ' Row 0 is not the officer's own account, so editing it is refused.
            Assert.Equal({"Insufficient administrative privileges. You can only edit your own account."}, UI.Answer(Click(list.DGUsers, 0, list.btnEdit)))
            ' To this user, row 0's password appears as eight asterisks.
            Assert.Equal("********", UI.Run(Function() list.DGUsers.Rows(0).Cells(2).FormattedValue))
        End Sub)
    End Sub

    <Fact>
    Public Sub CampusIsUnlockedOnlyByAnAdministrator()
        AsUser("officer", "Supply Officer", Sub()
            Db.Exec("Insert into tbl_users (user_name, user_password, user_roles) values ('boss', @p0, 'Supervisor')", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("pw")))
            Dim shown = UI.Answer(Sub() Forms.frmMain.ServerConnectionToolStripMenuItem.PerformClick(), Dialog(Of frmServer)(Sub(d)
                ' Even with a Supervisor's authorization, the campus box stays disabled after Edit
                ' for a Supply Officer.
                d.btnEdit.PerformClick()
                Assert.False(d.txtCampus.Enabled)
                d.Close()
            End Sub), UI.Authorize("boss", "pw"))
            ' Exactly one message must appear, and it names the current account's lack of
            ' permission.
            Assert.Equal({"Current user account does not enough permission to continue the operation. Please contact your IT Department for assistance."}, shown)
        End Sub)
    End Sub
End Class
