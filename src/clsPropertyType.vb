Public Class clsPropertyType

    Function DisplayPropertyType() As DataTable
        Return LocalConnect("Select no as 'Code', type as 'Type' from tbl_property_type where is_deleted = 0")
    End Function

    Function SearchPropertyType(StrType As String) As DataTable
        Return LocalConnect("Select no as 'Code', type as 'Type' from tbl_property_type where is_deleted = 0 and type = @p0", StrType)
    End Function

    Sub DeleteType(StrType As String) 'delete property type, by its name
        If MsgBox("Are you sure to delete the selected item?", vbCritical + vbYesNo + vbQuestion, "Delete Record") = vbYes Then
            ' Matches by type name rather than code, so every classification sharing that name is
            ' flagged at once. Nothing is written until the prompt is answered Yes.
            EditDatabase("Update tbl_property_type set is_deleted = 1 where type = @p0", StrType)
            MsgBox("Record sucessfully deleted.", MsgBoxStyle.Information, "Info. Deleted")
        Else
            MsgBox("Operation canceled. No record deleted", MsgBoxStyle.Information, "Delete Info.")
        End If
    End Sub

    Sub SaveType(StrCode As String, StrType As String, StrItemType As String)
        EditDatabase("Insert into tbl_property_type (no, type, item_type, is_deleted) Values (@p0, @p1, @p2, 0)", StrCode, StrType, StrItemType)
    End Sub

    Sub UpdateType(StrCode As String, StrType As String, StrItemType As String, StrOrigCode As String)
        ' StrOrigCode is the code the row had when the edit began, which lets the code itself
        ' change. For example, an original code 01 with a new code 02 rewrites the row found under
        ' 01.
        EditDatabase("Update tbl_property_type set no = @p0, type = @p1, item_type = @p2 where no = @p3 and is_deleted = 0", StrCode, StrType, StrItemType, StrOrigCode)
    End Sub

    Function ItemType(StrCode As String) As String 'Supply or PPE
        Dim dt As DataTable = LocalConnect("Select item_type from tbl_property_type where no = @p0 and is_deleted = 0", StrCode)
        ' An unknown or soft-deleted code yields no row, so the empty string is returned instead
        ' of reading Rows(0).
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0)(0).ToString
    End Function
End Class
