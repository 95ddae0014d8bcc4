''' <summary>
''' Controls the signed-in session from the main window. Loading it first shows the login dialog
''' modally, then disables the menu buttons and starts the clock. The login button's caption marks
''' the session state. Logging out closes every other open form, resets the user display, disables
''' the menus and shows the login dialog again.
''' </summary>
Public Class frmMainDesign

    Private Sub frmMainDesign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ShowDialog blocks, so the buttons are disabled and the timer is started only after the
        ' login dialog closes.
        frmLogin.ShowDialog()
        btnSetting.Enabled = False
        btnSupplies.Enabled = False
        btnPPE.Enabled = False
        btnReports.Enabled = False
        btnHelp.Enabled = False
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' "hh" is a 12-hour clock and "tt" adds AM/PM, so 14:05 shows as 02:05:00 PM.
        lblCurrentDate.Text = Format(Now, "MM/dd/yyyy hh:mm:ss tt")
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' Any caption other than "Login" means someone is signed in, so it takes the log-out path.
        If btnLogin.Text = "Login" Then
            OpenWindowsForm("frmLogin", "User Log-in")

        Else
            Dim a As DialogResult
            a = MsgBox("Are you sure you want to log-out? Unfinished data in form/s will not be saved.", MsgBoxStyle.Exclamation + vbYesNo, "Log-out")
            If a = vbYes Then
                ' Names are collected first and closed in a second loop, because closing a form
                ' while enumerating Application.OpenForms changes the collection and throws.
                Dim openFormList As New List(Of String)
                For Each form As Form In Application.OpenForms
                    ' The main form is skipped so the application stays open.
                    If form.Name = Me.Name Then
                    Else
                        openFormList.Add(form.Name)
                    End If
                Next

                For Each formName In openFormList
                    Application.OpenForms(formName).Close()
                Next

                lblUsername.Text = "User"
                TSRole.Text = "User Role:"
                btnSetting.Enabled = False
                btnSupplies.Enabled = False
                btnPPE.Enabled = False
                btnReports.Enabled = False
                btnHelp.Enabled = False
                frmLogin.ShowDialog()
                ' These lines run only after the modal dialog closes, so the fields are empty the
                ' next time it opens.
                frmLogin.txtPass.Text = ""
                frmLogin.txtUsername.Text = ""
                btnLogin.Text = "Login"
            Else
                Return
            End If
        End If
    End Sub

End Class
