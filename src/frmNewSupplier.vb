Public Class frmNewSupplier

    Dim Supplier As New clsSupplier

    'the caller fills the boxes and sets the mode through Text: "New Supplier Information" adds, the edit titles update the supplier in lblNo
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtName.Text.Trim = "" Or txtAddress.Text.Trim = "" Then
            MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        If Me.Text = "New Supplier Information" Then
            Supplier.SaveSupplier(txtName.Text.Trim, txtAddress.Text.Trim, txtTIN.Text.Trim, CBVAT.Text, TxtContact.Text.Trim, TxtNumber.Text.Trim)
            MsgBox("Supplier information successfully saved", MsgBoxStyle.Information, "Info Saved")
        Else
            Supplier.UpdateSupplier(txtName.Text.Trim, txtAddress.Text.Trim, txtTIN.Text.Trim, CBVAT.Text, TxtContact.Text.Trim, TxtNumber.Text.Trim, lblNo.Text)
            MsgBox("Record updated successfully.", MsgBoxStyle.Information, "Info. Edited")
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
