Imports MySql.Data.MySqlClient
Public Class clsOffice

    ''' <summary>
    ''' Lists offices whose is_deleted is 0; the no column is the key UpdateOffice and DeleteOffice
    ''' take.
    ''' </summary>
    Function DisplayOffice() As DataTable
        Dim Dt As DataTable
        Dt = LocalConnect("Select division as 'Division / Department', office as 'Office', no from tbl_office where is_deleted = 0")
        Return Dt
    End Function

    Sub SaveOffice(StrDiv As String, StrOffice As String) 'save office
        ' A blank division or office stops the save with a message and writes nothing.
        If StrDiv = "" Or StrOffice = "" Then
            MsgBox("Please fill up the form properly.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        Else
            Dim strSQL As String
            ' Escaped values are wrapped in double quotes, which MySQL reads as string literals
            ' unless ANSI_QUOTES is set.
            strSQL = "Insert into tbl_office (division, office, is_deleted) Values (""" & MySqlHelper.EscapeString(StrDiv) & """, """ & MySqlHelper.EscapeString(StrOffice) & """, 0)"
            EditDatabase(strSQL)
            MsgBox("Office information successfully saved", MsgBoxStyle.Information, "Info Saved")
        End If
    End Sub

    Sub UpdateOffice(StrDiv As String, StrOffice As String, StrNo As String) 'update office
        ' Any exception from EditDatabase is caught and reported, so the success message appears
        ' only when the update raised nothing.
        Try
            Dim strSQL As String
            strSQL = "Update tbl_office set division = """ & MySqlHelper.EscapeString(StrDiv) & """, office = """ & MySqlHelper.EscapeString(StrOffice) & """ where no = '" & MySqlHelper.EscapeString(StrNo) & "'"
            EditDatabase(strSQL)
            MsgBox("Record updated successfully.", MsgBoxStyle.Information, "Info. Edited")
        Catch
            MsgBox("Unable to perform the process.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
    End Sub

    Sub DeleteOffice(StrNo As String) 'delete office
        ' Only a Yes answer proceeds; the row is kept with is_deleted = 1, which removes it from
        ' DisplayOffice and ListOffices.
        If MsgBox("Are you sure to delete the selected item?", vbCritical + vbYesNo + vbQuestion, "Delete Record") = vbYes Then
            Try
                Dim StrDelete As String = "Update tbl_office set is_deleted = " & 1 & " where no = '" & StrNo & "'"
                EditDatabase(StrDelete)
                MsgBox("Record sucessfully deleted.", MsgBoxStyle.Information, "Info. Deleted")
            Catch
                MsgBox("Unable to perform the process.", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End Try
        Else
            MsgBox("Operation canceled. No record deleted", MsgBoxStyle.Information, "Delete Info.")
        End If
    End Sub

    Function ListOffices() As DataTable
        Dim Dt As DataTable
        ' Same active-office filter as DisplayOffice, without the division column.
        Dt = LocalConnect("Select office as 'Office', no from tbl_office where is_deleted = 0")
        Return Dt
    End Function

End Class
