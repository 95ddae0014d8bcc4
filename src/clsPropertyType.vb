Public Class clsPropertyType

    Function DisplayPropertyType() As DataTable
        Return LocalConnect("Select no as 'Code', type as 'Type' from tbl_property_type where is_deleted = 0")
    End Function

    Function SearchPropertyType(StrType As String) As DataTable
        Return LocalConnect("Select no as 'Code', type as 'Type' from tbl_property_type where is_deleted = 0 and type = @p0", StrType)
    End Function

    Sub DeleteType(StrType As String) 'delete property type, by its name
        If MsgBox("Are you sure to delete the selected item?", vbCritical + vbYesNo + vbQuestion, "Delete Record") = vbYes Then
            EditDatabase("Update tbl_property_type set is_deleted = 1 where type = @p0", StrType)
            MsgBox("Record sucessfully deleted.", MsgBoxStyle.Information, "Info. Deleted")
        Else
            MsgBox("Operation canceled. No record deleted", MsgBoxStyle.Information, "Delete Info.")
        End If
    End Sub
End Class
