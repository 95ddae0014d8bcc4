''' <summary>
''' Keeps supplier records in tbl_supplier for the supplier screens. DisplaySupplier feeds the list,
''' SaveSupplier and UpdateSupplier back the entry form, and DeleteSupplier hides a row after a
''' Yes/No prompt. Removal only sets is_deleted to 1, and the list shows only rows with is_deleted =
''' 0.
''' </summary>
Public Class clsSupplier

    Function DisplaySupplier() As DataTable
        ' The 'No' column carries the key that DeleteSupplier and UpdateSupplier expect.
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

    Sub SaveSupplier(StrName As String, StrAddress As String, StrTIN As String, StrVAT As String, StrContact As String, StrNumber As String)
        ' The insert gives no value for no. New rows start with is_deleted = 0 so that
        ' DisplaySupplier lists them.
        EditDatabase("Insert into tbl_supplier (name, address, tin, vat_type, contact, number, is_deleted) Values (@p0, @p1, @p2, @p3, @p4, @p5, 0)",
                     StrName, StrAddress, StrTIN, StrVAT, StrContact, StrNumber)
    End Sub

    Sub UpdateSupplier(StrName As String, StrAddress As String, StrTIN As String, StrVAT As String, StrContact As String, StrNumber As String, StrNo As String)
        ' The row is located by its no, so the name, TIN and every other shown field can be
        ' changed.
        EditDatabase("Update tbl_supplier set name = @p0, address = @p1, tin = @p2, vat_type = @p3, contact = @p4, number = @p5 where no = @p6",
                     StrName, StrAddress, StrTIN, StrVAT, StrContact, StrNumber, StrNo)
    End Sub
End Class
