''' <summary>
''' Adds or edits one Supply/PPE classification, choosing the mode by comparing the form's Text with
''' "Edit Supply/ PPE Clasification". In edit mode the caller fills the boxes and StrOrigCode, the
''' code the row had. That code both loads the saved item type and locates the row to update.
''' </summary>
Public Class frmNewPropertyType
    Public StrOrigCode As String
    Dim PropertyType As New clsPropertyType

    'a new classification starts empty; an edit keeps what frmSupplyType filled and shows the saved item type
    Private Sub frmNewPropertyType_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.Text = "Edit Supply/ PPE Clasification" Then
            CBItemType.Text = PropertyType.ItemType(StrOrigCode)
        Else
            txtCode.Text = ""
            txtType.Text = ""
            ' A new classification defaults to Supply.
            CBItemType.Text = "Supply"
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If txtCode.Text.Trim = "" Or txtType.Text.Trim = "" Then
            MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        If Me.Text = "Edit Supply/ PPE Clasification" Then
            ' StrOrigCode is the key of the update, so the code in txtCode can be changed as well.
            PropertyType.UpdateType(txtCode.Text.Trim, txtType.Text.Trim, CBItemType.Text, StrOrigCode)
            MsgBox("Record updated successfully.", MsgBoxStyle.Information, "Info. Edited")
        Else
            PropertyType.SaveType(txtCode.Text.Trim, txtType.Text.Trim, CBItemType.Text)
            MsgBox("Supply/ PPE classification successfully saved", MsgBoxStyle.Information, "Info Saved")
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
