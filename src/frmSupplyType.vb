' Lists supply/PPE classifications from clsPropertyType in the DGType grid and lets the user add,
' edit or delete them. Adding and editing go through the frmNewPropertyType dialog, while editing
' and deleting act on the first selected row. After each change the grid is rebound to a fresh
' DisplayPropertyType call. When the main form's role label reads "Supply Officer:" or "Client:",
' editing and deleting first show frmAuthorization and continue only if it leaves lblRole as
' "Administrator" or "Supervisor". Other roles skip that step.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports MySql.Data

Public Class frmSupplyType

    ''' <summary>
    ''' This one instance serves the initial load, every refresh and every delete on this form.
    ''' </summary>
    Dim PropertyType As New clsPropertyType
    ''' <summary>Mono's grid applies AutoSizeColumnsMode only to the rows it has when the columns
    ''' are made, so the columns are sized again to the rows that binding adds.</summary>
    Private Sub DGType_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGType.DataBindingComplete
        DGType.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        frmNewPropertyType.Text = "New Supply/ PPE Clasification"
        frmNewPropertyType.ShowDialog()

        ' ShowDialog blocks until the dialog closes, so the grid reloads only after any save and
        ' then shows the new row.
        DGType.DataSource = PropertyType.DisplayPropertyType

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            ' The authorization form's fields are blanked first so that a role left over from an
            ' earlier check cannot pass. If the dialog is closed without signing in, lblRole stays
            ' empty and fails the test below.
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""

            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                frmNewPropertyType.Text = "Edit Supply/ PPE Clasification"

                ' With no row selected, SelectedRows(0) throws and the Catch tells the user.
                Try
                    frmNewPropertyType.txtCode.Text = DGType.SelectedRows(0).Cells(0).Value
                    frmNewPropertyType.txtType.Text = DGType.SelectedRows(0).Cells(1).Value.ToString
                    ' StrOrigCode keeps the code as it was before editing, because txtCode can be
                    ' changed in the dialog.
                    frmNewPropertyType.StrOrigCode = DGType.SelectedRows(0).Cells(0).Value.ToString

                    frmNewPropertyType.ShowDialog()
                    DGType.DataSource = PropertyType.DisplayPropertyType
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "Edit Supply/ PPE Clasification")
                End Try
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' Roles other than the two restricted ones edit without the authorization step. The
            ' Catch below handles a missing selection the same way as the branch above.
            frmNewPropertyType.Text = "Edit Supply/ PPE Clasification"

            Try
                frmNewPropertyType.txtCode.Text = DGType.SelectedRows(0).Cells(0).Value
                frmNewPropertyType.txtType.Text = DGType.SelectedRows(0).Cells(1).Value.ToString
                frmNewPropertyType.StrOrigCode = DGType.SelectedRows(0).Cells(0).Value.ToString

                frmNewPropertyType.ShowDialog()
                DGType.DataSource = PropertyType.DisplayPropertyType
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, "Edit Supply/ PPE Clasification")
            End Try
        End If

    End Sub

    Private Sub frmSupplyType_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip1.SetToolTip(btnClose, "Close form")
        ToolTip1.SetToolTip(btnDelete, "Delete selected record")
        ToolTip1.SetToolTip(btnEdit, "Edit selected record")
        ToolTip1.SetToolTip(btnNew, "Add new record")

        ' Binding here raises DataBindingComplete, which sizes the columns to the loaded rows.
        DGType.DataSource = PropertyType.DisplayPropertyType
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""

            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                Dim StrType As String
                ' Unlike edit, delete checks for a selection up front instead of relying on an
                ' exception.
                If DGType.SelectedRows.Count = 0 Then
                    MsgBox("Please select a record to delete", MsgBoxStyle.Information, "Delete")
                    Exit Sub
                End If
                ' DeleteType is given the second column, the type text, rather than the code in
                ' the first column.
                StrType = DGType.SelectedRows(0).Cells(1).Value.ToString

                PropertyType.DeleteType(StrType)
                DGType.DataSource = PropertyType.DisplayPropertyType
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' These are the same delete steps as above, without the authorization check.
            Dim StrType As String
            If DGType.SelectedRows.Count = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Information, "Delete")
                Exit Sub
            End If
            StrType = DGType.SelectedRows(0).Cells(1).Value.ToString

            PropertyType.DeleteType(StrType)
            DGType.DataSource = PropertyType.DisplayPropertyType
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
