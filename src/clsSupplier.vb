Public Class clsSupplier

    Function DisplaySupplier() As DataTable
        Return LocalConnect("Select name as 'Name', address as 'Address', no as 'No', tin as 'TIN', vat_type, contact, number from tbl_supplier where is_deleted = 0")
    End Function

    Sub DeleteSupplier(StrNo As String) 'delete supplier
        If MsgBox("Are you sure to delete the selected item?", vbCritical + vbYesNo + vbQuestion, "Delete Record") = vbYes Then
            EditDatabase("Update tbl_supplier set is_deleted = 1 where no = @p0", StrNo)
            MsgBox("Record sucessfully deleted.", MsgBoxStyle.Information, "Info. Deleted")
        Else
            MsgBox("Operation canceled. No record deleted", MsgBoxStyle.Information, "Delete Info.")
        End If
    End Sub
End Class
