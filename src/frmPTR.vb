' Lists property transfer (PTR) records from tbl_transfer joined to tbl_property, 20 rows a page,
' and lets the user view, search, date-filter, delete or open one for editing. Each list load
' builds a query, stores it in pagingAdapter, fills one page of pagingDS starting at offset
' scrollVal, and binds dgSummary to its PTR_List table. The Next and Prev buttons refill that same
' table from the stored query at other offsets, so a search or date filter stays in force while
' paging. After every load or refill Timer1 is started, and its single tick writes the Delete
' labels into column 0. Clicking column 1 loads a PTR into the detail panel, and btnEdit reads
' GroupBox1.Text and txtFund from that panel to fill frmPropertyTransfer.
Imports System.Globalization

Public Class frmPTR
    ''' <summary>
    ''' Supplies DisplayItemProperty for AddToPARICSTable and DeleteAllPTR for the delete path.
    ''' </summary>
    Private TransProperty As New clsProperty
    ''' <summary>
    ''' Zero-based row offset of the page on show, moved in steps of 20, so offset 40 is the third
    ''' page, rows 41 to 60. The delete, search and date loads set it back to 0; the form load uses
    ''' it as it stands, which is 0 on a new instance.
    ''' </summary>
    Private scrollVal As Integer
    ''' <summary>
    ''' Holds the query of the latest list load, and paging reuses it, so whatever filter built that
    ''' query applies to every page.
    ''' </summary>
    Private pagingAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
    ''' <summary>
    ''' Paging clears and refills this same object, so the grid bound to it shows the new page
    ''' without being bound again.
    ''' </summary>
    Private pagingDS As DataSet

    Private Sub frmPTR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgSummary.Rows.Clear()
        dgTransfer.Rows.Clear()
        txtFromOfficer.Text = ""
        txtOffice.Text = ""
        txtSearch.Text = ""
        txtToOfficer.Text = ""
        txtTransferType.Text = ""
        txtReason.Text = ""
        txtFund.Text = ""
        GroupBox1.Text = "PTR Details"

        Dim dt1 As DataTable
        Dim sql1 As String
        dt1 = LocalConnect("Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no is not null")

        sql1 = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no is not null"

        Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
        pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, connection)
        pagingDS = New DataSet()
        connection.Open()
        ' Fill with a start record and a maximum keeps at most 20 rows beginning at offset
        ' scrollVal; rows before the offset are read from the result and dropped, not skipped by
        ' the server.
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
        connection.Close()

        dgSummary.DataSource = pagingDS
        dgSummary.DataMember = "PTR_List"

        btnListPrev.Enabled = False
        ' Fewer than 20 rows means this is the last page. A page of exactly 20 keeps Next enabled
        ' even when nothing follows; the Next handler then gets an empty page and disables itself.
        If dgSummary.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If
        ' The tick labels the new rows and resizes the columns, then stops the timer.
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Column 0 is the Delete cell and column 1 the PTR number; cells 1 to 4 hold the list query's
    ''' four columns in order, so cell 3 is the date and cell 4 the fund cluster. Clicks on other
    ''' columns do nothing.
    ''' </summary>
    Private Sub dgSummary_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSummary.CellContentClick
        ' Header clicks arrive with row index -1.
        If e.RowIndex = -1 Then
            Exit Sub
        End If

        If e.ColumnIndex = 0 Then
            Dim PTR_No As String = dgSummary.Rows(e.RowIndex).Cells(1).Value
            Dim dt_chk As DataTable
            dt_chk = LocalConnect("Select distinct to_officer from 
                                                            tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_No) & "'")

            ' Any row of this PTR with a non-empty to_officer stops the delete with a message. A
            ' NULL becomes an empty string through ToString, so it counts as empty and lets the
            ' delete go on.
            For Each check As DataRow In dt_chk.Rows
                Dim toOfficer_chk = check(0).ToString
                If toOfficer_chk = "" Or toOfficer_chk Is Nothing Then
                Else
                    MsgBox("Property transfer records cannot be delete since the property/ies already under the accountability of another employee.", vbInformation + vbOKOnly, "Information")
                    Return
                End If
            Next

            Dim delYesNo As MsgBoxResult = MsgBox("Are you sure you want to delete this PTR details? Properties under it will return to the previous accountable officer.", MsgBoxStyle.Exclamation + vbYesNo, "Delete PTR")
            If delYesNo = MsgBoxResult.No Then
                MsgBox("Operation aborted. No data is deleted or modified.", vbInformation + vbOKOnly, "Delete Aborted")
            Else
                ' The role text is compared with its trailing colon, as shown on the main form.
                If frmMain.TSRole.Text <> "User Role:" Then
                    ' When the label reads exactly "User Role:", this whole branch is skipped and
                    ' no message is shown.
                    With frmAuthorization
                        .txtUsername.Text = ""
                        .txtPass.Text = ""
                        ' lblRole is cleared first, so the role test below sees only what the
                        ' dialog or the Else part writes into it.
                        .lblRole.Text = ""
                        ' Supply Officer and Client must sign in through the dialog; any other
                        ' role passes its own name with the colon trimmed, so "Administrator:"
                        ' becomes "Administrator".
                        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then .ShowDialog() Else .lblRole.Text = frmMain.TSRole.Text.TrimEnd(":"c)

                        ' Only these two role names go on; every other value, empty included, ends
                        ' in the permission message.
                        If .lblRole.Text = "Administrator" Or .lblRole.Text = "Supervisor" Then
                            Dim dt2 As DataTable
                            dt2 = LocalConnect("Select property_no from tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_No) & "'")

                            ' Each property of the PTR is handed back before the PTR's rows are
                            ' deleted; dt2 is read before that delete, so the loop still has the
                            ' property numbers.
                            For Each row As DataRow In dt2.Rows

                                Dim Property_No As String = row(0).ToString

                                ' The PTR's own date comes from the list row, parsed in the
                                ' current culture and rewritten in the invariant yyyy-MM-dd
                                ' HH:mm:ss form so it can be compared as a MySQL literal. It is
                                ' the same for every property in the loop.
                                Dim stringDT As String = dgSummary.Rows(e.RowIndex).Cells(3).Value.ToString
                                Dim NewDate As Date = Convert.ToDateTime(stringDT)
                                Dim dateValue As String = NewDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)

                                Dim dt3 As DataTable
                                ' Sorted newest first, so the first row is the latest transfer of
                                ' this property dated before this PTR, and the loop keeps only
                                ' that one. If a property moved on three earlier dates and this
                                ' PTR is later still, the most recent of the three is chosen.
                                dt3 = LocalConnect("Select date from tbl_transfer WHERE  property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Property_No) & "' and date < '" & dateValue & "' order by date desc")
                                Dim NewDT As DateTime
                                For Each row1 As DataRow In dt3.Rows
                                    NewDT = DateTime.Parse(row1(0))
                                    Exit For
                                Next
                                Dim strDate As String = NewDT.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                                ' The match is by property number and exact date, so every row of
                                ' that property carrying that date is cleared. With to_officer
                                ' cleared there, that earlier PTR no longer fails the guard above
                                ' for this property.
                                Dim strKey As String = "Update tbl_transfer set to_officer = null WHERE  property_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Property_No) & "' and date = " & "'" & strDate & "'"
                                EditDatabase(strKey)
                                ' The previous row's from_officer is the previous officer, whose PAR/ICS the property takes back.
                                TransProperty.DeleteAllPTR(PTR_No, Property_No, LocalConnect("Select from_officer from tbl_transfer where property_no = @p0 and date = @p1", Property_No, strDate).Rows(0)(0).ToString, dateValue)
                            Next

                            Dim strSql As String
                            ' Removes every row carrying this PTR number.
                            strSql = "Delete from tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_No) & "'"
                            EditDatabase(strSql)

                            Dim sql As String
                            sql = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no is not null"

                            Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
                            ' After a delete the list returns to its first unfiltered page,
                            ' dropping any search or date filter that was in force.
                            scrollVal = 0
                            pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql, connection)
                            pagingDS = New DataSet()
                            connection.Open()
                            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
                            connection.Close()

                            dgSummary.DataSource = Nothing
                            dgSummary.DataSource = pagingDS
                            dgSummary.DataMember = "PTR_List"

                            btnListPrev.Enabled = False
                            If dgSummary.RowCount < 20 Then
                                btnListNext.Enabled = False
                            Else
                                btnListNext.Enabled = True
                            End If
                            ' The deleted PTR may be the one shown in the detail panel, so the
                            ' panel is emptied.
                            dgTransfer.Rows.Clear()
                            txtFromOfficer.Text = ""
                            txtFund.Text = ""
                            txtOffice.Text = ""
                            txtReason.Text = ""
                            txtToOfficer.Text = ""
                            txtTransferType.Text = ""
                            Timer1.Start()
                        Else
                            MsgBox("Entered user account does not enough permission to continue the operation", vbInformation + vbOKOnly, "Authorization Failed")
                            Return
                        End If
                    End With
                End If
            End If
        ElseIf e.ColumnIndex = 1 Then
            ' Shows one PTR: its header fields from tbl_transfer, then one dgTransfer row per
            ' property.
            dgTransfer.Rows.Clear()
            txtFromOfficer.Text = ""
            txtOffice.Text = ""
            txtToOfficer.Text = ""
            txtTransferType.Text = ""
            txtReason.Text = ""
            GroupBox1.Text = "PTR Details"
            Dim PTR_No As String = dgSummary.Rows(e.RowIndex).Cells(1).Value
            ' GroupBox1.Text now carries the PTR number; btnEdit reads it back and treats the text
            ' "PTR Details" as no selection.
            GroupBox1.Text = PTR_No
            ' The list row's Fund Cluster fills the box that btnEdit hands on to the edit.
            txtFund.Text = dgSummary.Rows(e.RowIndex).Cells(4).Value.ToString

            Dim dt As DataTable
            dt = LocalConnect("Select distinct ptr_no, issued_by, from_officer, office, tbl_transfer.date, transfer_type, reason from 
                                                            tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_No) & "'")
            ' issued_by fills txtFromOfficer and from_officer fills txtToOfficer. If the PTR's
            ' rows differ in these fields, each distinct combination comes back and the last one
            ' read stays on screen. These columns are assigned straight to String, so each must
            ' hold a value.
            For Each row As DataRow In dt.Rows
                Dim issueOffice As String = row(1)
                Dim acountOffice As String = row(2)
                Dim addOffice As String = row(3)
                Dim transferDate As String = row(4)
                Dim transferType As String = row(5)
                Dim reasons As String = row(6)

                txtFromOfficer.Text = issueOffice
                txtOffice.Text = addOffice
                txtReason.Text = reasons
                txtToOfficer.Text = acountOffice
                txtTransferType.Text = transferType
                ' The date's text form is parsed back in the current culture.
                dtDate.Value = DateTime.Parse(transferDate)
            Next

            Dim dt1 As DataTable
            ' Unit value is amount / qty from tbl_property, so an amount of 30000 with qty 3 shows
            ' 10000. MySQL's CONCAT returns NULL if any of its parts is NULL, and a missing
            ' tbl_property row makes every joined column NULL. Either case is shown as an empty
            ' cell below.
            dt1 = LocalConnect("Select tbl_property.date_acq, tbl_transfer.property_no, 
                                                        concat(tbl_property.ppe , ', ', tbl_property.desc, ', ', tbl_property.add_desc), tbl_transfer.qty, 
                                                        tbl_property.unit, tbl_property.amount/ tbl_property.qty, tbl_property.amount, tbl_transfer.con_ppe from 
                                                        tbl_transfer left join tbl_property on tbl_transfer.property_no = tbl_property.property_no where 
                                                        ptr_no ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_No) & "'")
            ' Columns read through ToString or the IsDBNull test show an empty cell when NULL;
            ' property_no, qty and con_ppe are assigned directly and must be present.
            For Each row1 As DataRow In dt1.Rows
                Dim dateAcq As String = If(IsDBNull(row1(0)), "", CStr(row1(0)))
                Dim PropertyNo As String = row1(1)
                Dim descriptions As String = row1(2).ToString
                Dim qty As String = row1(3)
                Dim unit As String = row1(4).ToString
                Dim unitValue As String = row1(5).ToString
                Dim total As String = row1(6).ToString
                Dim condition As String = row1(7)
                dgTransfer.Rows.Add(dateAcq, PropertyNo, descriptions, qty, unit, unitValue, total, condition)
            Next
        End If
    End Sub

    ''' <summary>
    ''' A blank box reloads the unfiltered first page; otherwise the text is matched anywhere in the
    ''' PTR number, accountable officer or fund cluster.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        dgTransfer.Rows.Clear()
        txtFromOfficer.Text = ""
        txtOffice.Text = ""
        txtToOfficer.Text = ""
        txtTransferType.Text = ""
        txtReason.Text = ""
        GroupBox1.Text = "PTR Details"
        txtFund.Text = ""
        If txtSearch.Text.Trim = "" Then
            scrollVal = 0
            Dim sql1 As String
            sql1 = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no is not null"

            Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
            pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, connection)
            pagingDS = New DataSet()
            connection.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
            connection.Close()

            dgSummary.DataSource = Nothing
            dgSummary.DataSource = pagingDS
            dgSummary.DataMember = "PTR_List"

            btnListPrev.Enabled = False
            If dgSummary.RowCount < 20 Then
                btnListNext.Enabled = False
            Else
                btnListNext.Enabled = True
            End If
        Else
            ' Only the blank test trims; the LIKE patterns use the text as typed, so a leading or
            ' trailing space must also appear in the data.
            Dim searchText As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtSearch.Text)
            Dim dt As DataTable
            ' This first run only checks for matches. With none, the message shows and the grid
            ' keeps its previous list, though the detail panel has already been cleared.
            dt = LocalConnect("Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where (tbl_transfer.ptr_no like '%" & searchText & "%' or 
                                                tbl_transfer.from_officer like '%" & searchText & "%' or tbl_property.fund_cluster like '%" & searchText & "%') 
                                                and tbl_transfer.ptr_no is not null")

            If dt.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", vbInformation + vbOKOnly, "Search Result")
            Else
                scrollVal = 0

                Dim sql1 As String
                sql1 = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where (tbl_transfer.ptr_no like '%" & searchText & "%' or 
                                                tbl_transfer.from_officer like '%" & searchText & "%' or tbl_property.fund_cluster like '%" & searchText & "%') 
                                                and tbl_transfer.ptr_no is not null"

                Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
                pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, connection)
                pagingDS = New DataSet()
                connection.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
                connection.Close()

                dgSummary.DataSource = Nothing
                dgSummary.DataSource = pagingDS
                dgSummary.DataMember = "PTR_List"

                btnListPrev.Enabled = False
                If dgSummary.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If
        End If
        Timer1.Start()
    End Sub

    Private Sub DTFrom_ValueChanged(sender As Object, e As EventArgs) Handles DTFrom.ValueChanged

    End Sub

    ''' <summary>
    ''' Only a change of the To picker runs the filter; moving From alone reloads nothing.
    ''' </summary>
    Private Sub DTTo_ValueChanged(sender As Object, e As EventArgs) Handles DTTo.ValueChanged
        ' Both pickers carry a time of day as well as the date. The To bound is taken as the end
        ' of its day.
        If DTTo.Value < DTFrom.Value Then
            MsgBox("Invalid date value entered. Please check and enter valid dates on 'From' and 'To' date picker.", vbExclamation + vbOKOnly, "Invalid Dates")
        Else

            ' The list is unbound before querying, so when the keyword part finds nothing the grid
            ' stays empty, unlike btnSearch, which keeps the old list.
            dgSummary.DataSource = Nothing
            dgTransfer.Rows.Clear()
            txtFromOfficer.Text = ""
            txtOffice.Text = ""
            txtToOfficer.Text = ""
            txtTransferType.Text = ""
            txtReason.Text = ""
            txtFund.Text = ""
            GroupBox1.Text = "PTR Details"

            ' From keeps its time of day, so rows earlier on the From day than the picker's time
            ' fall outside; BETWEEN includes both ends. A To value of 10:15 on some day gives
            ' 23:59:59 of that day as the upper bound.
            Dim stringDTFrom As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim stringDTTo As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            scrollVal = 0

            Dim stringSearch As String = txtSearch.Text.Trim
            ' An empty search box gives a date-only filter; otherwise the keyword filter of
            ' btnSearch is combined with the range.
            If stringSearch = "" Then
                Dim sql1 As String
                sql1 = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.ptr_no is not null and tbl_transfer.date
                                                BETWEEN '" & stringDTFrom & "' AND '" & stringDTTo & "'"

                Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
                pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, connection)
                pagingDS = New DataSet()
                connection.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
                connection.Close()

                dgSummary.DataSource = Nothing
                dgSummary.DataSource = pagingDS
                dgSummary.DataMember = "PTR_List"

                btnListPrev.Enabled = False
                If dgSummary.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            Else

                Dim searchText As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtSearch.Text)
                Dim dt As DataTable
                dt = LocalConnect("Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where (tbl_transfer.ptr_no like '%" & searchText & "%' or 
                                                tbl_transfer.from_officer like '%" & searchText & "%' or tbl_property.fund_cluster like '%" & searchText & "%') 
                                                and tbl_transfer.ptr_no is not null and tbl_transfer.date BETWEEN '" & stringDTFrom & "' AND '" & stringDTTo & "'")

                If dt.Rows.Count < 1 Then
                    MsgBox("No record found related on the entered keyword. Please try again.", vbInformation + vbOKOnly, "Search Result")
                Else

                    Dim sql1 As String
                    sql1 = "Select distinct tbl_transfer.ptr_no as 'PTR No.', tbl_transfer.from_officer as 'Accountable Officer', 
                                                tbl_transfer.date as 'Date', tbl_property.fund_cluster as 'Fund Cluster' from tbl_transfer left join tbl_property on 
                                                tbl_transfer.property_no = tbl_property.property_no where (tbl_transfer.ptr_no like '%" & searchText & "%' or 
                                                tbl_transfer.from_officer like '%" & searchText & "%' or tbl_property.fund_cluster like '%" & searchText & "%') 
                                                and tbl_transfer.ptr_no is not null and tbl_transfer.date BETWEEN '" & stringDTFrom & "' AND '" & stringDTTo & "'"

                    Dim connection As New MySql.Data.MySqlClient.MySqlConnection(StrConnection)
                    pagingAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sql1, connection)
                    pagingDS = New DataSet()
                    connection.Open()
                    pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
                    connection.Close()

                    dgSummary.DataSource = Nothing
                    dgSummary.DataSource = pagingDS
                    dgSummary.DataMember = "PTR_List"

                    btnListPrev.Enabled = False
                    If dgSummary.RowCount < 20 Then
                        btnListNext.Enabled = False
                    Else
                        btnListNext.Enabled = True
                    End If
                End If
            End If
        End If
        Timer1.Start()
    End Sub


    ''' <summary>
    ''' Hands the PTR chosen in the list to frmPropertyTransfer and shows it modally. Everything but
    ''' the fund cluster, which comes from txtFund, is read again from the database.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim PTR_num As String = GroupBox1.Text
        Dim fund_no As String = txtFund.Text
        ' The title is set before the selection check, so it also changes when the method returns
        ' early.
        frmPropertyTransfer.Text = "Edit PTR No. " & PTR_num

        ' GroupBox1.Text reads "PTR Details" until a PTR number is clicked, and again after a
        ' search, date load or delete.
        If PTR_num = "PTR Details" Then
            MsgBox("Please select a PTR number.", vbInformation + vbOKCancel, "Edit Accountability Transfer")
            Return
        End If
        Dim dt1 As DataTable, par_num, ics_num As String
        dt1 = LocalConnect("select distinct par_no from tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_num) & "'")
        ' par_no values starting "ICS" go to txtICS and those starting "PAR" to txtPAR; with
        ' several of one kind the last read wins, and other prefixes are ignored.
        For Each row As DataRow In dt1.Rows
            Dim par_chk As String = row(0)

            If par_chk.StartsWith("ICS") Then
                ics_num = par_chk
                frmPropertyTransfer.txtICS.Text = ics_num
            ElseIf par_chk.StartsWith("PAR") Then
                par_num = par_chk
                frmPropertyTransfer.txtPAR.Text = par_num
            End If
        Next
        frmPropertyTransfer.txtPTR.Text = PTR_num
        frmPropertyTransfer.txtFund.Text = fund_no
        Dim dt2 As DataTable
        dt2 = LocalConnect("Select distinct ptr_no, issued_by, from_officer, office, tbl_transfer.date, transfer_type, reason from 
                                                            tbl_transfer where ptr_no = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_num) & "'")
        For Each row As DataRow In dt2.Rows
            Dim issueOffice As String = row(1)
            Dim acountOffice As String = row(2)
            Dim addOffice As String = row(3)
            Dim transferDate As String = row(4)
            Dim transferType As String = row(5)
            Dim reasons As String = row(6)

            frmPropertyTransfer.txtFromOfficer.Text = issueOffice
            frmPropertyTransfer.txtOffice.Text = addOffice
            frmPropertyTransfer.txtReason.Text = reasons
            frmPropertyTransfer.txtToOfficer.Text = acountOffice
            ' Three known types tick their own box; any other value ticks Others and copies the
            ' text, so "Transfer" would end up in txtOthers.
            If transferType = "Donation" Then
                frmPropertyTransfer.checkboxDonation.Checked = True
            ElseIf transferType = "Relocation" Then
                frmPropertyTransfer.checkboxReloc.Checked = True
            ElseIf transferType = "Reassignment" Then
                frmPropertyTransfer.checkboxReass.Checked = True
            Else
                frmPropertyTransfer.checkboxOthers.Checked = True
                frmPropertyTransfer.txtOthers.Text = transferType
            End If
            frmPropertyTransfer.dtDate.Value = DateTime.Parse(transferDate)
        Next

        Dim dt3 As DataTable
        dt3 = LocalConnect("Select tbl_property.date_acq, tbl_transfer.property_no, 
                                                        concat(tbl_property.ppe , ', ', tbl_property.desc, ', ', tbl_property.add_desc), tbl_transfer.qty, 
                                                        tbl_property.unit, tbl_property.amount/ tbl_property.qty, tbl_property.amount, tbl_transfer.con_ppe from 
                                                        tbl_transfer left join tbl_property on tbl_transfer.property_no = tbl_property.property_no where 
                                                        ptr_no ='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(PTR_num) & "'")
        For Each row1 As DataRow In dt3.Rows
            Dim dateAcq As String = If(IsDBNull(row1(0)), "", CStr(row1(0)))
            Dim PropertyNo As String = row1(1)
            Dim descriptions As String = row1(2).ToString
            Dim qty As String = row1(3)
            Dim unit As String = row1(4).ToString
            Dim unitValue As String = row1(5).ToString
            Dim total As String = row1(6).ToString

            Dim condition As String = row1(7)
            Dim desc() = descriptions.Split(",")
            ' The property number and description are added to the combo columns' item lists, so
            ' the cell values added next are among the allowed items.
            frmPropertyTransfer.clmPropertyNo.Items.Add(PropertyNo)
            frmPropertyTransfer.clmDesc.Items.Add(descriptions)
            ' The first cell holds the "Remove" label; the rest follow the query's column order,
            ' as in this form's dgTransfer.
            frmPropertyTransfer.dgTransfer.Rows.Add("Remove", dateAcq, PropertyNo, descriptions, qty, unit, unitValue, total, condition)
            ' Also places the same property in dgPAR or dgICS.
            Call AddToPARICSTable(PropertyNo)
        Next
        frmPropertyTransfer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sorts each row DisplayItemProperty returns for the property into dgPAR or dgICS by the ppe
    ''' value at index 6: 15000 and up goes to PAR, anything lower to ICS. Val reads a leading
    ''' number and gives 0 for text, so a non-numeric value lands in ICS. The last cell is that
    ''' value times quantity: 20000 with quantity 2 gives 40000 in dgPAR, and 5000 with quantity 3
    ''' gives 15000 in dgICS.
    ''' </summary>
    Public Sub AddToPARICSTable(ByVal StrPropertyNo As String)
        For Each row1 As DataRow In TransProperty.DisplayItemProperty(StrPropertyNo, "", "").Rows
            Dim MainDesc As String = row1(0).ToString + ", " + row1(1).ToString
            Dim NewDesc As String = row1(2).ToString
            Dim ppe As String = row1(6).ToString
            Dim qty As Integer = Val(row1(5).ToString)
            Dim unit As String = row1(4).ToString
            Dim dateacq As String = row1(3).ToString
            Dim condition As String = row1(7).ToString
            If Val(ppe) >= 15000 Then
                frmPropertyTransfer.dgPAR.Rows.Add(qty, NewDesc, row1(0).ToString, row1(1).ToString, StrPropertyNo, ppe, Val(ppe) * qty, condition)
            Else
                frmPropertyTransfer.dgICS.Rows.Add(qty, NewDesc, row1(0).ToString, row1(1).ToString, StrPropertyNo, ppe, Val(ppe) * qty, condition)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each Start leads to one tick, since the handler stops the timer. Cell 0 is not a query
    ''' column, so rows from a new binding or a refill arrive without the label, and every loader
    ''' restarts the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If dgSummary.Rows.Count > 0 Then
            For i = 0 To dgSummary.Rows.Count - 1
                dgSummary.Rows(i).Cells(0).Value = "Delete"
            Next
        End If
        ' Mono's grid does not size its columns again when their values change.
        dgSummary.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' The offset advances before the check, and an empty grid disables Next without querying.
    ''' </summary>
    Private Sub btnListNext_Click(sender As Object, e As EventArgs) Handles btnListNext.Click
        btnListPrev.Enabled = True
        scrollVal += 20
        If dgSummary.RowCount < 1 Then
            btnListNext.Enabled = False
            Return
        Else
            ' Clearing and refilling the bound table replaces the page in place. The adapter opens
            ' and closes its own connection when it finds it closed, so no explicit Open is needed
            ' here.
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
            Timer1.Start()
            ' An empty page comes back when the previous page had exactly 20 rows and nothing
            ' followed it.
            If dgSummary.Rows.Count = 0 Then
                btnListNext.Enabled = False
            End If
            If dgSummary.RowCount < 20 Then
                btnListNext.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Going back never passes offset 0, and Prev disables itself on reaching the first page.
    ''' </summary>
    Private Sub btnListPrev_Click(sender As Object, e As EventArgs) Handles btnListPrev.Click
        btnListNext.Enabled = True
        scrollVal -= 20
        If scrollVal < 0 Then scrollVal = 0
        ' pagingDS is set by every list load, so this branch is reached only when no list has been
        ' loaded yet.
        If pagingDS Is Nothing Then
            btnListPrev.Enabled = False
            Return
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PTR_List")
            Timer1.Start()
            If dgSummary.Rows.Count = 0 Or scrollVal = 0 Then
                btnListPrev.Enabled = False
            End If
        End If
    End Sub
End Class
