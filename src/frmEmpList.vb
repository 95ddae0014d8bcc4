''' <summary>
''' Lists employee records in the DGEmp grid and routes add, edit and delete actions from it. The
''' grid is filled through the form's single clsEmployee object: on load, on search with the text in
''' txtSearch, and after each delete. Editing copies the first selected row's four cells into the
''' shared frmEmployee form before showing it as a dialog. When frmMain's role label reads Supply
''' Officer or Client, edit and delete first require frmAuthorization to come back with an
''' Administrator or Supervisor role, while other roles go straight through.
''' </summary>
Public Class frmEmpList
    ''' <summary>
    ''' Shared by every handler here: EmployeeList feeds the grid and DeleteEmployee removes a
    ''' record by the ID cell.
    ''' </summary>
    Dim Employee As New clsEmployee()
    Private Sub frmEmpList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnClose, "Close Form")
        ToolTip1.SetToolTip(btnDelete, "Delete")
        ToolTip1.SetToolTip(btnEdit, "Edit")
        ToolTip1.SetToolTip(btnNew, "Add New")
        ToolTip1.SetToolTip(btnSearch, "Search")
        ' Loads with an empty filter, and Button1 and both delete branches repeat this same call.
        DGEmp.DataSource = Employee.EmployeeList("")
    End Sub
    ''' <summary>Mono's grid applies AutoSizeColumnsMode only to the rows it has when the columns
    ''' are made, so the columns are sized again to the rows that binding adds.</summary>
    Private Sub DGEmp_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGEmp.DataBindingComplete
        DGEmp.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The search box text is passed to EmployeeList unchanged.
        DGEmp.DataSource = Employee.EmployeeList(txtSearch.Text)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DGEmp.DataSource = Employee.EmployeeList("")
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Only the caption tells add mode from edit mode here, because the fields are not set
        ' before showing.
        frmEmployee.Text = "Add New Employee Profile"
        frmEmployee.ShowDialog()
    End Sub
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Edit and delete act on the first selected row only, and with nothing selected they
        ' return before any prompt.
        If DGEmp.SelectedRows.Count = 0 Then Exit Sub
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            ' lblRole is cleared before the dialog so a role from an earlier authorization cannot
            ' carry over, and the check below reads whatever the dialog leaves in it.
            frmAuthorization.lblRole.Text = ""
            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                ' Cells 0 to 3 are read as ID, name, designation and office, so the column order
                ' from EmployeeList must stay in that order.
                frmEmployee.txtID.Text = DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString
                frmEmployee.txtName.Text = DGEmp.SelectedRows.Item(0).Cells(1).Value.ToString
                frmEmployee.txtDesignation.Text = DGEmp.SelectedRows.Item(0).Cells(2).Value.ToString
                frmEmployee.cbOffice.Text = DGEmp.SelectedRows.Item(0).Cells(3).Value.ToString
                ' The ID goes into both the editable txtID and lblID, which keeps the value as it
                ' was loaded from the grid.
                frmEmployee.lblID.Text = DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString
                frmEmployee.Text = "Edit Employee Details"
                frmEmployee.ShowDialog()
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' Roles other than Supply Officer and Client fill the same fields without any
            ' authorization step.
            frmEmployee.txtID.Text = DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString
            frmEmployee.txtName.Text = DGEmp.SelectedRows.Item(0).Cells(1).Value.ToString
            frmEmployee.txtDesignation.Text = DGEmp.SelectedRows.Item(0).Cells(2).Value.ToString
            frmEmployee.cbOffice.Text = DGEmp.SelectedRows.Item(0).Cells(3).Value.ToString
            frmEmployee.lblID.Text = DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString
            frmEmployee.Text = "Edit Employee Details"
            frmEmployee.ShowDialog()
        End If
    End Sub
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If DGEmp.SelectedRows.Count = 0 Then Exit Sub
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""
            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                If (MsgBox("Are you sure you want to deleted selected row?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete Employee Details")) = vbYes Then
                    Employee.DeleteEmployee(DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString)
                    ' Reloading with an empty filter after the delete drops any search that was
                    ' applied before it.
                    DGEmp.DataSource = Employee.EmployeeList("")
                    MsgBox("Employee details deleted successfully", MsgBoxStyle.Information, "Employee Details Deleted")
                Else
                    MsgBox("Operation canceled. No data were deleted", MsgBoxStyle.Information, "Delete Employee Details")
                End If
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' This is the same confirm, delete and reload sequence as the authorized branch above,
            ' with no role check.
            If (MsgBox("Are you sure you want to deleted selected row?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete Employee Details")) = vbYes Then
                Employee.DeleteEmployee(DGEmp.SelectedRows.Item(0).Cells(0).Value.ToString)
                DGEmp.DataSource = Employee.EmployeeList("")
                MsgBox("Employee details deleted successfully", MsgBoxStyle.Information, "Employee Details Deleted")
            Else
                MsgBox("Operation canceled. No data were deleted", MsgBoxStyle.Information, "Delete Employee Details")
            End If
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
