Imports System.Configuration

Public Class frmLogin

    Dim Users As New clsUsers

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' The user name is trimmed, but the password is used exactly as typed.
        If txtUsername.Text.Trim = "" Or txtPass.Text = "" Then
            MsgBox("Please enter your user name and password.", MsgBoxStyle.Information, "Log-In Failed")
            Exit Sub
        End If
        Dim role As String = Users.UserRole(txtUsername.Text.Trim, txtPass.Text)
        ' An empty role means no account matched, and the password box is cleared for another try.
        If role = "" Then
            MsgBox("Invalid user name or password.", MsgBoxStyle.Critical, "Log-In Failed")
            txtPass.Text = ""
            Exit Sub
        End If
        Dim configFile As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        With frmMain
            .lblUsername.Text = txtUsername.Text.Trim
            ' The role is shown on the status strip followed by a colon.
            .TSRole.Text = role & ":"
            ' The menus are enabled here, only after a matching account is found.
            .ftFile.Enabled = True
            .ftView.Enabled = True
            .SupplierToolStripMenuItem.Enabled = True
            .UserToolStripMenuItem.Enabled = True
            .OfficeToolStripMenuItem.Enabled = True
            .SuppliesPropertyTypeToolStripMenuItem.Enabled = True
            .EmployeesToolStripMenuItem.Enabled = True
            .CheckForUpdateToolStripMenuItem.Enabled = True
            .LoginToolStripMenuItem.ToolTipText = "Log-Out"
            ' The campus key must exist in the executable's config file.
            .tssCampus.Text = configFile.AppSettings.Settings("campus").Value
        End With
        ' The account is marked as logged in once the main form is set up.
        EditDatabase("Update tbl_users set is_logged_in = 1 where user_name = @p0", txtUsername.Text.Trim)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
