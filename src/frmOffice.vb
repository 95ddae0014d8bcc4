''' <summary>
''' Lists office records in a grid and lets the user add, edit or delete them, rebinding the grid
''' from DisplayOffice after each action. Edit and delete first require a selected row. A Supply
''' Officer or Client must pass frmAuthorization with an Administrator or Supervisor account; any
''' other role proceeds directly. Edit copies grid cells 0, 1 and 2 into frmNewOffice, and delete
''' passes cell 2 as the id.
''' </summary>
Public Class frmOffice

    Public Office As New clsOffice

    Private Sub frmOffice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(btnClose, "Close Form")
        ToolTip1.SetToolTip(btnDelete, "Delete")
        ToolTip1.SetToolTip(btnEdit, "Edit Record")
        ToolTip1.SetToolTip(btnNew, "Add New Record")

        ' The grid shows whatever DisplayOffice returns. The same call is repeated after every
        ' dialog or delete so changes become visible.
        DGOffice.DataSource = Office.DisplayOffice


    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click

        ' The dialog is a shared default instance that keeps its values between uses, so its boxes
        ' are cleared before adding.
        frmNewOffice.Text = "Add New Office"
        frmNewOffice.txtDiv.Text = ""
        frmNewOffice.txtOffice.Text = ""
        frmNewOffice.ShowDialog()

        DGOffice.DataSource = Office.DisplayOffice

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

        ' Without this guard, SelectedRows(0) below would throw.
        If DGOffice.SelectedRows.Count = 0 Then
            MsgBox("Please select a record first", vbInformation, "No Record Selected")
            Exit Sub
        End If

        ' These role strings include the trailing colon used by the main form's status label.
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then

            ' Clearing lblRole stops a role left over from an earlier authorization from passing
            ' the check below.
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""

            'Authorization needed
            frmAuthorization.ShowDialog()

            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then

                frmNewOffice.Text = "Edit Office Details"
                ' Cells are read by position: 0 is the division, 1 is the office and 2 is the
                ' number kept in lblNo.
                frmNewOffice.txtDiv.Text = DGOffice.SelectedRows(0).Cells(0).Value.ToString
                frmNewOffice.txtOffice.Text = DGOffice.SelectedRows(0).Cells(1).Value.ToString
                frmNewOffice.lblNo.Text = DGOffice.SelectedRows(0).Cells(2).Value.ToString

                frmNewOffice.ShowDialog()

                ' The grid is rebound whether or not the dialog saved anything.
                DGOffice.DataSource = Office.DisplayOffice

            Else

                MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")

            End If

        Else

            frmNewOffice.Text = "Edit Office Details"
            frmNewOffice.txtDiv.Text = DGOffice.SelectedRows(0).Cells(0).Value.ToString
            frmNewOffice.txtOffice.Text = DGOffice.SelectedRows(0).Cells(1).Value.ToString
            frmNewOffice.lblNo.Text = DGOffice.SelectedRows(0).Cells(2).Value.ToString

            frmNewOffice.ShowDialog()

            DGOffice.DataSource = Office.DisplayOffice

        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        If DGOffice.SelectedRows.Count = 0 Then
            MsgBox("Please select a record first", vbInformation, "No Record Selected")
            Exit Sub
        End If


        ' Delete uses the same authorization gate as edit.
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then

            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""

            'Authorization needed
            frmAuthorization.ShowDialog()

            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then

                ' Cell 2 holds the record number passed to DeleteOffice as a string.
                Dim GetId As String = DGOffice.SelectedRows(0).Cells(2).Value.ToString
                Office.DeleteOffice(GetId)

                DGOffice.DataSource = Office.DisplayOffice

            Else

                MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")

            End If

        Else

            Dim GetId As String = DGOffice.SelectedRows(0).Cells(2).Value.ToString
            Office.DeleteOffice(GetId)

            DGOffice.DataSource = Office.DisplayOffice

        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
