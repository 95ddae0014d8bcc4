' Lists suppliers in a grid and deletes the selected one through clsSupplier, or opens the shared
' frmNewSupplier dialog to add or edit one. Edit and delete first read the role text on frmMain's
' status strip. For "Supply Officer:" and "Client:" they show frmAuthorization modally and
' continue only when its lblRole comes back as "Administrator" or "Supervisor". After each dialog
' closes, and after each successful delete, the grid is reloaded from Supplier.DisplaySupplier so
' the listing shows the current rows.
Imports MySql.Data.MySqlClient
Public Class frmSupplier

    ''' <summary>
    ''' Single clsSupplier instance used for every load and delete this form makes.
    ''' </summary>
    Dim Supplier As New clsSupplier

    Public Sub bindSupplierData()
        ' Clearing the source first makes the grid drop its old binding before the new
        ' BindingSource is attached.
        DGSupplier.DataSource = Nothing
        DGSupplier.DataSource = New BindingSource(Supplier.DisplaySupplier(), Nothing)
    End Sub


    Private Sub frmSupplier_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnClose, "Close form.")
        ToolTip1.SetToolTip(btnDelete, "Delete selected form.")
        ToolTip1.SetToolTip(btnEdit, "Edit selected form.")
        ToolTip1.SetToolTip(btnNew, "Add new record.")
        ' Binds the grid directly to the result, without wrapping it in a BindingSource as
        ' bindSupplierData does.
        DGSupplier.DataSource = Supplier.DisplaySupplier
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        With frmNewSupplier
            .txtAddress.Text = ""
            .txtName.Text = ""
            .txtTIN.Text = ""
            ' The Integer 1 is implicitly converted to the text "1" as the default VAT choice for
            ' a new record.
            .CBVAT.Text = 1
            .TxtContact.Text = ""
            .TxtNumber.Text = ""
            .Text = "New Supplier Information"
            ' ShowDialog blocks until the dialog closes, so the reload below sees whatever the
            ' dialog saved.
            .ShowDialog()
        End With
        DGSupplier.DataSource = Supplier.DisplaySupplier
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' Only these two role labels require a second login; any other role goes straight to the
        ' Else branch and edits directly.
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            With frmAuthorization
                .txtUsername.Text = ""
                .txtPass.Text = ""
                ' Clearing lblRole beforehand means a cancelled or failed login leaves it empty.
                ' That fails the check below instead of reusing a role from an earlier
                ' authorization.
                .lblRole.Text = ""
                .ShowDialog()
                If .lblRole.Text = "Administrator" Or .lblRole.Text = "Supervisor" Then
                    With frmNewSupplier
                        ' This branch reads cells by position 0, 1 and 2, while the Else branch
                        ' reads clmName, clmAddress and clmNo by name. Both fill the same dialog
                        ' fields.
                        Try
                            'EDIT DATA
                            Dim Name As String = DGSupplier.SelectedRows(0).Cells(0).Value
                            Dim Address As String = DGSupplier.SelectedRows(0).Cells(1).Value
                            Dim No As String = DGSupplier.SelectedRows(0).Cells(2).Value
                            .txtName.Text = Name
                            .txtAddress.Text = Address
                            ' The supplier number goes to a label rather than a text box, so the
                            ' dialog shows it but the user cannot type over it.
                            .lblNo.Text = No
                            .txtTIN.Text = DGSupplier.SelectedRows(0).Cells("clmTIN").Value + ""
                            .CBVAT.Text = DGSupplier.SelectedRows(0).Cells("clmVAT").Value + ""
                            .TxtContact.Text = DGSupplier.SelectedRows(0).Cells("clmContact").Value + ""
                            .TxtNumber.Text = DGSupplier.SelectedRows(0).Cells("clmNumber").Value + ""


                        Catch
                            ' With no row selected, SelectedRows(0) throws; Exit Sub then skips
                            ' opening the dialog altogether.
                            MsgBox("Please select a row to edit", vbInformation, "Edit Stock")
                            Exit Sub
                        End Try
                        .Text = "Edit Supplier Information"
                        .ShowDialog()
                        DGSupplier.DataSource = Supplier.DisplaySupplier
                    End With
                Else
                    MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")
                End If
            End With
        Else
            With frmNewSupplier
                Try
                    'EDIT DATA
                    Dim Name As String = DGSupplier.SelectedRows(0).Cells("clmName").Value
                    Dim Address As String = DGSupplier.SelectedRows(0).Cells("clmAddress").Value
                    Dim No As String = DGSupplier.SelectedRows(0).Cells("clmNo").Value
                    Dim TIN As String = DGSupplier.SelectedRows(0).Cells("clmTIN").Value + ""
                    Dim VAT As String = DGSupplier.SelectedRows(0).Cells("clmVAT").Value + ""
                    Dim Contact As String = DGSupplier.SelectedRows(0).Cells("clmContact").Value + ""
                    Dim Number As String = DGSupplier.SelectedRows(0).Cells("clmNumber").Value + ""
                    .txtName.Text = Name
                    .txtAddress.Text = Address
                    .lblNo.Text = No
                    .txtTIN.Text = TIN
                    .CBVAT.Text = VAT
                    .TxtContact.Text = Contact
                    .TxtNumber.Text = Number


                Catch ex As Exception
                    MsgBox("Please select a row to edit", vbInformation, "Edit Stock")
                    Exit Sub
                End Try
                .Text = "Edit Supplier Info."
                .ShowDialog()
                DGSupplier.DataSource = Supplier.DisplaySupplier
            End With

        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            With frmAuthorization
                .txtUsername.Text = ""
                .txtPass.Text = ""
                .lblRole.Text = ""
                .ShowDialog()
                If .lblRole.Text = "Administrator" Or .lblRole.Text = "Supervisor" Then
                    Try
                        ' The value in cell index 2 is passed to DeleteSupplier as the supplier
                        ' number. The Catch reports any failure from DeleteSupplier through
                        ' ex.Message, not only a missing selection.
                        Dim No As String = DGSupplier.SelectedRows(0).Cells(2).Value
                        Supplier.DeleteSupplier(No)
                        DGSupplier.DataSource = Supplier.DisplaySupplier
                    Catch ex As Exception
                        MsgBox("Unable to delete. Please select a row to delete and try again." & vbCrLf & ex.Message, vbInformation, "Delete Supplier")
                    End Try
                Else
                    MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")
                End If
            End With
        Else
            Try
                ' With no row selected this throws, and the Catch tells the user.
                Dim No As String = DGSupplier.SelectedRows(0).Cells(2).Value
                Supplier.DeleteSupplier(No)
                ' The reload runs only after a successful delete; if the delete fails, the grid is
                ' left as it was.
                DGSupplier.DataSource = Supplier.DisplaySupplier
            Catch ex As Exception
                MsgBox("Unable to delete. Please select a row to delete and try again." & vbCrLf & ex.Message, vbInformation, "Delete Supplier")
            End Try
        End If

    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
