Public Class frmNewOffice

    Dim Office As New clsOffice

    'mode from the caller's Text: "Edit Office Details" updates the office in lblNo, else a new office is added
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Me.Text = "Edit Office Details" Then
            If txtDiv.Text.Trim = "" Or txtOffice.Text.Trim = "" Then
                MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
                Exit Sub
            End If
            Office.UpdateOffice(txtDiv.Text.Trim, txtOffice.Text.Trim, lblNo.Text)
        Else
            Office.SaveOffice(txtDiv.Text.Trim, txtOffice.Text.Trim)
            If txtDiv.Text.Trim = "" Or txtOffice.Text.Trim = "" Then Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
