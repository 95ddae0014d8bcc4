''' <summary>
''' Maintains employee records in tbl_emp: a listing with optional substring search, inserts,
''' updates keyed by the previous ID, soft deletes and lookups by name. Each method builds its SQL
''' text and hands it to LocalConnect for reads or EditDatabase for writes, and no state is kept
''' between calls. A deleted employee keeps its row with is_deleted = 1, so it drops out of the
''' searched listing but still appears in the parameterless EmployeeList.
''' </summary>
Public Class clsEmployee

    Function EmployeeList(StrSearch As String) As DataTable 'Code for listing off
        Dim Dt As DataTable
        ' An empty search returns every employee whose is_deleted is 0 or NULL.
        If StrSearch = "" Then
            Dt = LocalConnect("Select id_number as 'ID Number', emp_name as 'Name', designation as 'Designation', office as 'Office' from tbl_emp where is_deleted = 0 or isnull(is_deleted)")
        Else
            Dt = LocalConnect("Select id_number as 'ID Number', emp_name as 'Name', designation as 'Designation', office as 'Office' from tbl_emp where (emp_name like '%" & StrSearch & "%' or id_number like '%" & StrSearch & "%'or designation like '%" & StrSearch & "%' or office like '%" & StrSearch & "%') and (is_deleted = 0 or isnull(is_deleted))")
        End If
        Return Dt
    End Function

    Sub NewEmployees(StrID As String, StrName As String, StrDesc As String, StrPos As String) 'code for adding new items
        Dim StrSQL As String
        ' StrPos is written to designation and StrDesc to office; only the office value has its
        ' single quotes doubled.
        StrSQL = "Insert into tbl_emp (id_number, emp_name, designation, is_deleted, office) Values ('" & StrID & "','" & StrName & "','" & StrPos & "', 0,'" & StrDesc.Replace("'", "''") & "')"
        EditDatabase(StrSQL)
    End Sub

    Sub EditEmployee(StrID As String, StrName As String, StrDes As String, StrInitialID As String, StrOffice As String) 'code for updating existing record
        Dim StrSQL As String
        ' StrInitialID finds the row, so the ID itself can be changed; StrOffice goes to
        ' designation and StrDes to office.
        StrSQL = "Update tbl_emp set id_number = '" & StrID & "', emp_name = '" & StrName & "', designation = '" & StrOffice & "' , office = '" & StrDes.Replace("'", "''") & "' where id_number = '" & StrInitialID & "'"
        EditDatabase(StrSQL)
    End Sub

    Sub DeleteEmployee(StrID As String) 'set record to inactive
        Dim StrSQL As String
        StrSQL = "Update tbl_emp set is_deleted = 1 where id_number = '" & StrID & "'"
        EditDatabase(StrSQL)
    End Sub

    Function EmployeeSearch(StrSearch As String) As DataTable 'display single a record
        Dim Dt As DataTable
        Dim Count As Int32
        Dt = LocalConnect("Select emp_name, id_number, designation, office from tbl_emp where emp_name = """ & StrSearch & """")
        Count = Dt.Rows.Count
        Return Dt
    End Function

    Function EmployeeList() As DataTable
        Dim Dt As DataTable
        ' Includes deleted rows and the id column, sorted by name.
        Dt = LocalConnect("Select emp_name, id_number, designation, office, id from tbl_emp order by emp_name")
        Return Dt
    End Function

End Class
