Public Class frmAddUsers

    Dim Users As New clsUsers

    '"Add New User" adds the account; "Change Password" sets a new password for the user in txtUsername
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtUsername.Text.Trim = "" Or txtPass.Text = "" Or CBRole.Text = "" Then
            MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        If txtPass.Text <> txtRetype.Text Then
            MsgBox("Passwords do not match. Please retype the password.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        If Me.Text = "Change Password" Then
            Users.ChangePassword(txtUsername.Text.Trim, txtPass.Text)
            MsgBox("Password successfully changed.", MsgBoxStyle.Information, "Info. Edited")
        Else
            If Users.UserExists(txtUsername.Text.Trim) Then
                MsgBox("User name already exists. Please enter another user name.", MsgBoxStyle.Information, "Saving Failed")
                Exit Sub
            End If
            Users.AddUser(txtUsername.Text.Trim, txtPass.Text, CBRole.Text)
            MsgBox("User account successfully saved.", MsgBoxStyle.Information, "Info Saved")
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    'the callers fill the boxes before each showing, so no password is left for the next one
    Private Sub frmAddUsers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        txtPass.Text = ""
        txtRetype.Text = ""
    End Sub
End Class
