' Lets the user save local and online server connection settings together with a campus name, test
' both connections, unlock the campus field, and push stock items online. Saving hands the values
' to ModConn, writes the campus to the application's appSettings, and compares it with the campus
' shown on frmMain's status strip. If a shown campus changes and the user confirms, the app logs
' out: it closes other forms, resets frmMain's menus and opens a fresh login form. The campus
' field stays locked until btnEdit unlocks it, and saving locks it again.
Imports System.Configuration

Public Class frmServer

    Dim Stock As New clsStock

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Every value except the campus is trimmed before it is passed on; the campus goes in as
        ' typed, while the config value written below is trimmed.
        ModConn.CreateServerSettingTxt(txtServerName.Text.Trim, txtDB.Text.Trim, txtUser.Text.Trim, txtPass.Text.Trim, txtServerMain.Text.Trim, _
                                       txtDBMain.Text.Trim, txtUNMain.Text.Trim, txtPWMain.Text.Trim, txtCampus.Text)

        Dim _configuration As Configuration
        _configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' The "campus" key must already exist in appSettings, because the indexer returns Nothing
        ' for a missing key and setting Value would then throw.
        _configuration.AppSettings.Settings("campus").Value = txtCampus.Text.Trim

        ' Saving in Modified mode writes only the changed entries. RefreshSection drops the cached
        ' section so later reads return the new campus.
        _configuration.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")

        ' The logout prompt appears only when a campus was shown before and it differs from the
        ' saved one. For example, a label of "LAMUT" with a saved "MAIN" prompts, while an empty
        ' label skips to the Else and just displays the new value.
        If _configuration.AppSettings.Settings("campus").Value <> (frmMain.tssCampus.Text) And frmMain.tssCampus.Text <> "" Then
            If MsgBox("The campus settings is different from previously saved. You will be log-out to apply changes. Are you sure you want to continue?", vbInformation + vbYesNo) = vbYes Then
                frmMain.tssCampus.Text = (_configuration.AppSettings.Settings("campus").Value)

                frmMain.LoginToolStripMenuItem.Image = My.Resources.Resources.enter_2_48px
                frmMain.LoginToolStripMenuItem.ToolTipText = "Log-In"

                ' Form names are collected first because closing forms inside a For Each over
                ' Application.OpenForms would change the collection during the loop.
                Dim openForms As New List(Of String)()
                For Each frmOpen As Form In Application.OpenForms
                    If frmOpen.Name <> "formName" Then
                        openForms.Add(frmOpen.Name)
                    End If
                Next

                For Each form As String In openForms
                    ' frmMain stays open because it hosts the login form as its MDI parent.
                    If form = "frmMain" Then
                        'do nothing
                    Else
                        Application.OpenForms(form).Close()
                    End If

                Next

                ' These lines put frmMain into its logged-out state, where only the Help and
                ' Setting menus remain usable.
                frmMain.lblUsername.Text = "User"
                frmMain.TSRole.Text = "User Role:"
                frmMain.ftFile.Enabled = False
                frmMain.ftHelp.Enabled = True
                frmMain.ftSetting.Enabled = True
                frmMain.ftView.Enabled = False

                frmMain.SupplierToolStripMenuItem.Enabled = False
                frmMain.UserToolStripMenuItem.Enabled = False
                frmMain.OfficeToolStripMenuItem.Enabled = False
                frmMain.SuppliesPropertyTypeToolStripMenuItem.Enabled = False
                frmMain.EmployeesToolStripMenuItem.Enabled = False

                frmLogin.txtPass.Text = ""
                frmLogin.txtUsername.Text = ""

                ' A new login instance is shown as an MDI child. Me.Close then runs this form's
                ' FormClosing and FormClosed handlers.
                Dim frm As New frmLogin
                frm.MdiParent = frmMain
                frm.Text = "User Log-In"
                frm.Show()
                Me.Close()
            Else
                ' Declining writes the previous campus back into the config so the file matches
                ' the status label again.
                _configuration.AppSettings.Settings("campus").Value = frmMain.tssCampus.Text
                _configuration.Save(ConfigurationSaveMode.Modified)
                ConfigurationManager.RefreshSection("appSettings")
            End If
        Else
            frmMain.tssCampus.Text = (_configuration.AppSettings.Settings("campus").Value)
        End If

        ' The campus field is locked again on every path, matching the icon that btnEdit expects
        ' when the field is locked.
        btnEdit.Image = My.Resources.edit_file_26px
        txtCampus.Enabled = False

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnTestConn.Click

        Me.Cursor = Cursors.WaitCursor

        ' The four branches cover each combination of local and online results, and each
        ' combination gets its own message.
        If ModConn.ServerConn = True And ModConn.OnlineServerConn = True Then
            MessageBox.Show("Online and Local Server connection successful")

        ElseIf ModConn.ServerConn = False And ModConn.OnlineServerConn = True Then
            MessageBox.Show("Online Server connection successful but Local Server connection failed. Please contact your IT Department for assistance.")
        ElseIf ModConn.ServerConn = True And ModConn.OnlineServerConn = False Then
            MessageBox.Show("Local Server connection successful but Online Server connection failed. Please contact your IT Department for assistance.")
        Else
            MessageBox.Show("Unable to connect to any server. Please contact your IT Department")
        End If

        Dim _configuration As Configuration
        _configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' The status label is refreshed from the saved config whatever the test result was.
        frmMain.tssCampus.Text = (_configuration.AppSettings.Settings("campus").Value)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ttipHover_Popup(sender As Object, e As PopupEventArgs) Handles ttipHover.Popup

    End Sub

    Private Sub frmServer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim user As New clsUsers

        ttipHover.SetToolTip(btnTestConn, "Test Connection")
        ttipHover.SetToolTip(btnSave, "Save settings")
        ' The campus is preset before DisplayServerSettings runs. Any exception from that call is
        ' swallowed, so the form still opens.
        txtCampus.Text = "LAMUT"

        Dim MySet As String = ModConn.StrOnlineConn

        Try
            user.DisplayServerSettings()
        Catch
        End Try

    End Sub

    Private Sub frmServer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Dim frm As New frmLogin
        ' Closing re-enables and activates the default frmLogin instance. FormClosed below repeats
        ' the same two steps.
        frmLogin.Enabled = True
        frmLogin.Activate()

    End Sub

    Private Sub frmServer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        frmLogin.Enabled = True
        frmLogin.Activate()

    End Sub

    Private Sub frmServer_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed


    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles txtUNMain.TextChanged

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' A label of "Username", "User" or an empty label is treated as nobody logged in.
        If frmMain.lblUsername.Text = "Username" Or frmMain.lblUsername.Text = "User" Or frmMain.lblUsername.Text = "" Then
            MsgBox("Please log in first to change campus settings")
        Else
            ' The button toggles: when the field is already unlocked, a click locks it again.
            If txtCampus.Enabled = True Then
                btnEdit.Image = My.Resources.edit_file_26px
                txtCampus.Enabled = False
            Else
                ' A role label of exactly "Administrator:" unlocks the field directly. Any other
                ' role must pass the modal frmAuthorization dialog, whose lblRole must read
                ' "Administrator" afterwards.
                If frmMain.TSRole.Text <> "Administrator:" Then
                    ' The dialog's fields are cleared before it is shown, so a role left over from
                    ' an earlier use cannot unlock the field.
                    frmAuthorization.txtUsername.Text = ""
                    frmAuthorization.txtPass.Text = ""
                    frmAuthorization.lblRole.Text = ""

                    frmAuthorization.ShowDialog()

                    Dim mySet As String = (frmAuthorization.lblRole.Text)

                    If frmAuthorization.lblRole.Text = "Administrator" Then
                        txtCampus.Enabled = True
                        btnEdit.Image = My.Resources.cancel_26px
                    Else
                        MsgBox("Current user account does not enough permission to continue the operation. Please contact your IT Department for assistance.", _
                               vbInformation, "Authorization Failed")
                    End If
                Else
                    txtCampus.Enabled = True
                    btnEdit.Image = My.Resources.cancel_26px
                End If
            End If
        End If
    End Sub

    Private Sub txtCampus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtCampus.SelectedIndexChanged

    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click

        ' Items are pushed online only when the online connection check succeeds.
        If ModConn.OnlineServerConn = False Then
            MsgBox("Cannot connect to online serve. Please check your internet connection or contact your IT Department for assistance.")
        Else
            Stock.UpdateItemsOnline()
        End If

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
