Public Class frmAuthorization

    Dim Users As New clsUsers

    'leaves the bare role of the account in lblRole, or "" when the user name and password don't match
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        lblRole.Text = Users.UserRole(txtUsername.Text.Trim, txtPass.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        lblRole.Text = ""
        Me.Close()
    End Sub
End Class
