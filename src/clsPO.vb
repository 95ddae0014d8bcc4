''' <summary>
''' Keeps purchase order headers in tbl_po_details: listing and checking active PO numbers, adding a
''' new PO to the local database and, when the main form's status strip reads "Connected", to the
''' online one, and updating a PO found by its earlier number. Reads go through LocalConnect or
''' OnlineConnect and writes through EditDatabase or EditOnlineDatabase, with most text values
''' quoted by doubling single quotes. Lookups here skip rows unless is_deleted is 0, so a
''' soft-deleted PO number can be saved again.
''' </summary>
Public Class clsPO

    Function ListAllPONum() As DataTable
        Dim Dt As DataTable
        Dt = LocalConnect("Select po_num from tbl_po_details where tbl_po_details.is_deleted = 0")
        Return Dt
    End Function

    ''' <summary>
    ''' An empty table means no active PO has this number.
    ''' </summary>
    Function SearchPO(StrPOnum As String) As DataTable 'check if the given PO is already encoded
        Dim Dt As DataTable
        Dt = LocalConnect("Select po_num from tbl_po_details where po_num = '" & StrPOnum.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
        Return Dt
    End Function

    Sub SaveNewPODetails(StrPONum As String, StrDate As String, StrSupplier As String, StrReqBy As String, StrOffice As String, StrFund As String, StrEditedBy As String, StrIARNum As String, StrORNum As String, StrCampus As String)
        Dim Dt As DataTable
        ' The local lookup is taken first; later branches insert locally only while it is empty.
        Dt = LocalConnect("Select * from tbl_po_details where po_num = '" & StrPONum.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
        If frmMain.tssNetStatus.Text = "Connected" Then
            Try
                ' If the online lookup or insert throws, the Catch falls back to a local insert
                ' marked is_online = 1.
                Dim Dts As DataTable = OnlineConnect("Select * from tbl_po_details where po_num = '" & StrPONum.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
                If Dts.Rows.Count > 0 Then
                    'do nothing
                Else
                    ' The online row carries the campus column and no is_online flag.
                    Dim strOnlineSQL As String = "Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, req_office, req_officer, edited_by, iar_num, or_num, campus) values ('" & StrPONum.Replace("'", "''") & "', 
                                    '" & StrDate.Replace("'", "''") & "', '" & StrFund.Replace("'", "''") & "', '" & StrSupplier.Replace("'", "''") & "', '" & StrOffice.Replace("'", "''") & "', '" & StrReqBy.Replace("'", "''") & "', '" & StrEditedBy.Replace("'", "''") & "', '" & StrIARNum.Replace("'", "''") & "', '" & StrORNum.Replace("'", "''") & "', '" & StrCampus & "')"
                    EditOnlineDatabase(strOnlineSQL)
                End If
            Catch ex As Exception
                If Dt.Rows.Count > 0 Then
                    'do nothing
                Else
                    Dim strSQL As String = "Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, req_office, req_officer, edited_by, iar_num, or_num, is_online) values ('" & StrPONum.Replace("'", "''") & "', 
                                    '" & StrDate.Replace("'", "''") & "', '" & StrFund.Replace("'", "''") & "', '" & StrSupplier.Replace("'", "''") & "', '" & StrOffice.Replace("'", "''") & "', '" & StrReqBy.Replace("'", "''") & "', '" & StrEditedBy.Replace("'", "''") & "', '" & StrIARNum.Replace("'", "''") & "', '" & StrORNum.Replace("'", "''") & "', 1)"
                    EditDatabase(strSQL)
                    ' Refreshing Dt after the fallback insert makes the check below see the new
                    ' row, so the PO is not inserted locally twice.
                    Dt = LocalConnect("Select * from tbl_po_details where po_num = '" & StrPONum.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
                End If
            End Try
            ' Reached after both online success and the fallback, so a connected save also inserts
            ' a local row, marked is_online = 1, when none is active.
            If Dt.Rows.Count > 0 Then
            Else
                Dim strSQL As String = "Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, req_office, req_officer, edited_by, iar_num, or_num, is_online) values ('" & StrPONum.Replace("'", "''") & "', 
                                    '" & StrDate.Replace("'", "''") & "', '" & StrFund.Replace("'", "''") & "', '" & StrSupplier.Replace("'", "''") & "', '" & StrOffice.Replace("'", "''") & "', '" & StrReqBy.Replace("'", "''") & "', '" & StrEditedBy.Replace("'", "''") & "', '" & StrIARNum.Replace("'", "''") & "', '" & StrORNum.Replace("'", "''") & "', 1)"
                EditDatabase(strSQL)
            End If
        Else
            ' Offline, only the local insert is attempted, again skipped when the PO is already
            ' active locally.
            If Dt.Rows.Count > 0 Then
            Else
                Dim strSQL As String = "Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, req_office, req_officer, edited_by, iar_num, or_num, is_online) values ('" & StrPONum.Replace("'", "''") & "', 
                                    '" & StrDate.Replace("'", "''") & "', '" & StrFund.Replace("'", "''") & "', '" & StrSupplier.Replace("'", "''") & "', '" & StrOffice.Replace("'", "''") & "', '" & StrReqBy.Replace("'", "''") & "', '" & StrEditedBy.Replace("'", "''") & "', '" & StrIARNum.Replace("'", "''") & "', '" & StrORNum.Replace("'", "''") & "', 1)"
                EditDatabase(strSQL)
            End If
        End If

    End Sub

    ''' <summary>
    ''' StrIniPONum locates the row so the PO number itself can change; the update goes to the local
    ''' database only and matches regardless of is_deleted.
    ''' </summary>
    Sub UpdatePODetails(StrPONum As String, StrDate As String, StrSupplier As String, StrReqBy As String, StrOffice As String, StrFund As String, StrEditedBy As String, StrIniPONum As String, StrIARNum As String, StrORNum As String) 'update po details
        Dim strSQL As String = "Update tbl_po_details set po_num = '" & StrPONum.Replace("'", "''") & "', del_date = '" & StrDate.Replace("'", "''") & "', supplier = '" & StrSupplier.Replace("'", "''") & "', fund_cluster = '" & StrFund.Replace("'", "''") & "',
                                    req_officer = '" & StrReqBy.Replace("'", "''") & "', req_office = '" & StrOffice.Replace("'", "''") & "', 
                                    edited_by = '" & StrEditedBy.Replace("'", "''") & "', iar_num = '" & StrIARNum.Replace("'", "''") & "', or_num = '" & StrORNum.Replace("'", "''") & "' 
                                    where po_num = '" & StrIniPONum.Replace("'", "''") & "'"
        EditDatabase(strSQL)
    End Sub

End Class
