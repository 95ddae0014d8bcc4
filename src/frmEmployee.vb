''' <summary>
''' Edits or adds one employee record through clsEmployee, taking the mode from the form's Text.
''' "Edit Employee Details" updates the employee keyed by lblID; any other title adds a new one.
''' After saving, every open frmEmpList grid is reloaded with its own search text, so the change
''' shows at once.
''' </summary>
Public Class frmEmployee

    Dim Employee As New clsEmployee
    Dim Office As New clsOffice

    'offices go in cbOffice; "Edit Employee Details" keeps what frmEmpList filled, a new profile starts empty
    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The office the caller set is read before Items.Clear, which can blank the combo's text,
        ' and is put back in edit mode.
        Dim StrOffice As String = cbOffice.Text
        cbOffice.Items.Clear()
        For Each row As DataRow In Office.ListOffices.Rows
            cbOffice.Items.Add(row(0).ToString)
        Next
        If Me.Text = "Edit Employee Details" Then
            cbOffice.Text = StrOffice
        Else
            txtID.Text = ""
            txtName.Text = ""
            txtDesignation.Text = ""
            cbOffice.Text = ""
            lblID.Text = ""
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only ID and name are required; designation and office may be left blank.
        If txtID.Text.Trim = "" Or txtName.Text.Trim = "" Then
            MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        If Me.Text = "Edit Employee Details" Then
            Employee.EditEmployee(txtID.Text.Trim, txtName.Text.Trim, cbOffice.Text, lblID.Text, txtDesignation.Text.Trim)
            MsgBox("Employee details updated successfully", MsgBoxStyle.Information, "Employee Details Updated")
        Else
            Employee.NewEmployees(txtID.Text.Trim, txtName.Text.Trim, cbOffice.Text, txtDesignation.Text.Trim)
            MsgBox("Employee details saved successfully", MsgBoxStyle.Information, "Employee Details Saved")
        End If
        'the list is opened through OpenWindowsForm, so it is found among the open forms
        For Each frm In Application.OpenForms.OfType(Of frmEmpList)()
            frm.DGEmp.DataSource = Employee.EmployeeList(frm.txtSearch.Text)
        Next
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
