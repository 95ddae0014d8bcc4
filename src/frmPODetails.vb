' Lists purchase orders from tbl_po_details in a grid, filters them by keyword and date range,
' shows one PO's header and item lines, and soft-deletes a PO while reversing its stock lines
' through clsStock. Paged listings share three fields: pagingAdapter holds the current query,
' pagingDS holds the PO_List table that DGList is bound to, and scrollVal is the row offset that
' Prev and Next move in steps of 20. Load, Refresh, the P.O. Number search and the DTFrom handler
' build a new adapter and fill a page. Other searches and the DTTo handler bind a full unpaged
' DataTable instead, which leaves the adapter with its earlier query. Clicks in grid columns 0, 1
' and 2 choose edit, delete and view, and the Edit/Delete text in the first two columns is
' rewritten after rebinding, either in place or through the one-shot Timer1.
Imports System.Data.OleDb
Imports System.Globalization
Imports MySql.Data.MySqlClient

Public Class frmPODetails
    ''' <summary>
    ''' Shared clsStock instance: the delete path calls DeleteStockRecord on it for each stock or
    ''' property line, and the view path calls ListItemUnderPO on it for the item grid.
    ''' </summary>
    Public Stock As New clsStock
    ''' <summary>
    ''' Zero-based row offset of the page on screen, passed to Fill as startRecord. Prev and Next
    ''' move it by 20, and Refresh, the P.O. Number search and the DTFrom handler set it back to 0.
    ''' </summary>
    Dim scrollVal As Integer
    ''' <summary>
    ''' Keeps the SQL of the last paged listing together with its connection, so Prev and Next can
    ''' refill without building the query again. Fill opens a closed connection itself and closes it
    ''' afterwards, so those handlers never open it.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the PO_List table that DGList is bound to through DataMember. Prev and Next clear and
    ''' refill this table in place, so the grid stays bound to the same table.
    ''' </summary>
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Loads the first page of undeleted POs. scrollVal is still its Integer default of 0 here
    ''' because Load runs before any paging.
    ''' </summary>
    Private Sub frmPODetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGList.DataSource = Nothing
        DGList.DataMember = Nothing
        DGList.Refresh()

        Dim dtList As DataTable = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0")

        Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0"

        Dim con4 As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(str, con4)
        pagingDS = New DataSet

        con4.Open()
        ' This Fill overload skips scrollVal rows and keeps at most 20, loading them into the
        ' table named PO_List. The query has no ORDER BY, so which rows fall on each page depends
        ' on the order the server returns.
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
        con4.Close()
        DGList.DataSource = pagingDS
        DGList.DataMember = "PO_List"

        btnListPrev.Enabled = False

        ' Unlike Refresh and the searches, which test for fewer than 20, this enables Next
        ' whenever at least one row loaded. With 7 rows Next starts enabled, and its first click
        ' only disables it because 7 < 20.
        If DGList.RowCount < 1 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If
        ' Defers the Edit/Delete labelling and the column sizing to the timer's first tick.
        Timer1.Start()
    End Sub

    Private Sub DGList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGList.CellContentClick

    End Sub

    ''' <summary>
    ''' Picks the action by clicked column: 0 edits, 1 deletes, 2 views. Every branch takes the PO
    ''' number from cell 2. A header click has RowIndex -1 and returns at once.
    ''' </summary>
    Private Sub DGList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGList.CellMouseClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            'Edit
            Dim PO As String = DGList.Rows(e.RowIndex).Cells(2).Value.ToString
            ' The edit form is opened for the clicked row's PO read above.
            frmNewDelivery.Text = "Edit PO No. " & PO
            ' The caption and txtPO are set on the default frmNewDelivery instance before
            ' OpenWindowsForm is called with the same caption.
            frmNewDelivery.txtPO.Text = PO
            OpenWindowsForm("frmNewDelivery", "Edit PO No. " & PO)
        ElseIf e.ColumnIndex = 1 Then
            'Delete
            Dim PO As String = DGList.CurrentRow.Cells(2).Value.ToString
            ' Delete reads the PO from DGList.CurrentRow, not from e.RowIndex as Edit does. Any
            ' tbl_ris row whose po matches refuses the delete before the confirmation is shown.
            Dim REF As DataTable = LocalConnect("Select * from tbl_ris where po = '" & MySqlHelper.EscapeString(PO) & "'")
            If REF.Rows.Count > 0 Then
                MsgBox("You cannot delete this PO details because it has already a issuance record in the system.", MsgBoxStyle.Information, "Delete Failed")
            Else
                Dim Confirm As MsgBoxResult
                ' Only an explicit No aborts. Yes goes on to the role check.
                Confirm = MsgBox("Are you sure you want to delete this PO Number?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Delete Failed")
                If Confirm = MsgBoxResult.No Then
                    MsgBox("Operation aborted. No record deleted.", MsgBoxStyle.Information, "Information")
                Else
                    ' Compares the role label on frmMain, colon included. These two roles must
                    ' pass a second sign-in through frmAuthorization, and any other role text
                    ' takes the direct delete in the Else branch.
                    If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
                        ' The dialog fields and lblRole are emptied before ShowDialog. The check
                        ' that follows therefore sees only the role set during this sign-in, not
                        ' one left from an earlier prompt.
                        frmAuthorization.txtUsername.Text = ""
                        frmAuthorization.txtPass.Text = ""
                        frmAuthorization.lblRole.Text = ""
                        frmAuthorization.ShowDialog()
                        If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                            Try
                                Dim issueDate As String
                                ' On this path the issue date comes from the details panel's
                                ' txtDate. The invariant "yyyy-MM-dd HH:mm:ss" format gives MySQL
                                ' the same datetime text whatever the machine's culture.
                                issueDate = txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                                Dim Query As String
                                Query = "Update tbl_po_details set is_deleted = 1 where po_num = '" & MySqlHelper.EscapeString(PO) & "'"
                                ' This is a soft delete. The row stays in tbl_po_details, and the
                                ' is_deleted = 0 filter in every listing here hides it.
                                EditDatabase(Query)

                                ' Both halves of the UNION return (stock_no, property_no, qty,
                                ' po_num), with '' in the missing number, so the loop reads
                                ' Row(0), Row(1) and Row(2) by position. UNION ALL keeps
                                ' identical rows, so each line is reversed.
                                Dim DTDelStock As DataTable = LocalConnect("Select stock_no, '', qty, po_num from tbl_stockcard where po_num = '" & MySqlHelper.EscapeString(PO) & "' and is_deleted = 0 union all
                                                                Select stock_no, property_no, qty, po_num from tbl_property where po_num= '" & MySqlHelper.EscapeString(PO) & "' and is_deleted = 0 and stock_no = ''")
                                ' The PO is marked deleted before this loop runs. If one
                                ' DeleteStockRecord throws, the PO stays deleted, the lines
                                ' reversed before it stay reversed, and the Catch only shows the
                                ' message.
                                For Each Row As DataRow In DTDelStock.Rows
                                    Dim StockNo As String = Row(0).ToString
                                    Dim Qty As String = Row(2).ToString
                                    Dim PropertyNo As String = Row(1).ToString
                                    ' Each line passes either its stock number or its property
                                    ' number, with '' in the other, together with the same issue
                                    ' date and PO.
                                    Stock.DeleteStockRecord(StockNo, issueDate, Qty, PO, PropertyNo)
                                Next
                                MsgBox("PO number " & PO & " has been removed.", MsgBoxStyle.Information, "Success")
                                ' Removes the row from the grid by the clicked index rather than
                                ' reloading, so the current page keeps its other rows. It is
                                ' removed once the click is handled: Mono's grid reads the
                                ' clicked row again after this handler returns.
                                BeginInvoke(New MethodInvoker(Sub() DGList.Rows.Remove(DGList.Rows(e.RowIndex))))
                            Catch ex As Exception
                                ' Shows the error text only. No statement already run is undone,
                                ' and the grid row is not removed because the BeginInvoke above is
                                ' skipped.
                                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
                            End Try
                        Else
                            ' Any other label ends here with nothing changed. That includes the
                            ' emptied label, when the dialog closes without setting a role.
                            MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
                        End If
                    Else
                        Try
                            Dim issueDate As String
                            ' On this path the issue date is the clicked row's cell 3, which the
                            ' list query fills from del_date. An empty or non-date cell makes
                            ' CDate throw, and the Catch below reports it before anything is
                            ' updated.
                            issueDate = CDate(DGList.CurrentRow.Cells(3).Value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)

                            Dim Query As String
                            Query = "Update tbl_po_details set is_deleted = 1 where po_num = '" & MySqlHelper.EscapeString(PO) & "'"
                            EditDatabase(Query)

                            ' Unlike the authorized path, the property half takes every undeleted
                            ' property row of the PO, whether or not it has a stock number, and
                            ' always passes '' as its stock number.
                            Dim DTDelStock As DataTable = LocalConnect("Select stock_no, '', qty, po_num from tbl_stockcard where po_num = '" & MySqlHelper.EscapeString(PO) & "' and is_deleted = 0 union all
                                                                Select '', property_no, qty, po_num from tbl_property where po_num= '" & MySqlHelper.EscapeString(PO) & "' and is_deleted = 0 ")
                            For Each Row As DataRow In DTDelStock.Rows
                                Dim StockNo As String = Row(0).ToString
                                Dim Qty As String = Row(2).ToString
                                Dim PropertyNo As String = Row(1).ToString
                                Stock.DeleteStockRecord(StockNo, issueDate, Qty, PO, PropertyNo)
                            Next
                            MsgBox("PO number " & PO & " has been removed.", MsgBoxStyle.Information, "Success")
                        Catch ex As Exception
                            ' The Catch shows the message only. The rebind and the panel reset
                            ' below sit outside the Try, so they run after a failure too.
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
                        End Try
                        ' After a direct delete, the list is rebound to the full unpaged table and
                        ' the details panel is reset. Prev/Next still page the old adapter. The
                        ' rebind waits until the click is handled, as the removal above does.
                        BeginInvoke(New MethodInvoker(Sub()
                                                          ' This query has no keyword or date filter, so any
                                                          ' search or date range shown before the delete is
                                                          ' dropped.
                                                          Dim dtList As DataTable = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0")
                                                          DGList.DataSource = Nothing
                                                          DGList.DataSource = dtList
                                                      End Sub))
                        ' Empties the details panel and its item grid, so the deleted PO's details
                        ' are no longer on screen. Refresh resets the same controls.
                        dgItems.Rows.Clear()
                        txtFund.Text = ""
                        txtIAR.Text = ""
                        txtPO.Text = ""
                        cbOffice.Text = ""
                        cbOfficer.Text = ""
                        cbSupplier.Text = ""
                        txtDate.Value = DateTime.Now
                        ' Restarts the one-shot timer, so the Edit/Delete labels and the column
                        ' widths are redone.
                        Timer1.Start()
                    End If
                End If
            End If
        ElseIf e.ColumnIndex = 2 Then
            'View
            Dim PO As String = DGList.CurrentRow.Cells(e.ColumnIndex).Value.ToString

            ' Looks up the PO's header among undeleted rows. Only the first match is used, because
            ' the loop exits after one pass.
            Dim DT As DataTable = LocalConnect("Select * from tbl_po_details where po_num = '" & MySqlHelper.EscapeString(PO) & "' and is_deleted = 0")
            For Each Row As DataRow In DT.Rows
                ' The header fields are read by column position from Select *: 0 PO number, 1
                ' del_date, 2 fund, 3 supplier, 4 office, 5 officer, 8 IAR number.
                txtFund.Text = Row(2).ToString
                cbSupplier.Text = Row(3).ToString
                ' The string converts to DateTime.MinValue for the comparison. A stored date equal
                ' to it leaves txtDate unchanged, because assigning a value below a
                ' DateTimePicker's minimum date throws.
                If Convert.ToDateTime(Row(1)) = "01/01/0001 12:00:00 am" Then
                Else
                    txtDate.Value = Convert.ToDateTime(Row(1))
                End If
                cbOfficer.Text = Row(5).ToString
                cbOffice.Text = Row(4).ToString
                txtPO.Text = Row(0).ToString
                txtIAR.Text = Row(8).ToString
                Exit For
            Next

            ' Items are listed for txtPO.Text, which is only set when the header lookup found a
            ' row. If it found none, the items of whichever PO was last shown are listed again.
            Dim DTItems As DataTable = Stock.ListItemUnderPO(txtPO.Text)
            ' The item grid is emptied first, so it only ever shows one PO's lines.
            dgItems.Rows.Clear()
            For Each Row As DataRow In DTItems.Rows
                ' Item fields by position: 0 stock no, 1 item description, 2 unit, 3 description,
                ' 4 category, 7 remarks, 9 quantity on the PO, 10 unit price. The other positions
                ' are read into locals but not put in the grid.
                Dim ItemDesc As String = Row(1).ToString
                Dim StockNo As String = Row(0).ToString
                Dim Unit As String = Row(2).ToString
                Dim Desc As String = Row(3).ToString
                Dim Category As String = Row(4).ToString
                Dim Additional As String = Row(5).ToString
                Dim Threshold As String = Row(6).ToString
                Dim Remarks As String = Row(7).ToString
                Dim QtyPO As String = Row(9).ToString
                Dim Issuance As String = Row(8).ToString
                ' Line total is the unit price times the PO quantity, where Val gives 0 for text
                ' that is not numeric. With a price of "150" and a quantity of "4", OrigPrice is
                ' "600".
                Dim OrigPrice As String = (Val(Row(10).ToString) * Val(QtyPO)).ToString
                Dim existing_stock As String = Row(11).ToString

                Dim pUnitPrice As String
                ' Divides the total back by the quantity, which gives the unit price again: 600 /
                ' 4 = 150. With a quantity of 0 or blank, this is 0 / 0 on Doubles, and the cell
                ' shows "NaN".
                pUnitPrice = (Val(OrigPrice) / Val(QtyPO)).ToString

                ' Starting the timer on every row only restarts it. Its tick still runs once,
                ' because the tick stops the timer.
                Timer1.Start()

                ' A line with a stock number is shown as one unit, with the unit price in both
                ' price columns. With price 150 and quantity 4 it shows 1, 150, 150. A line
                ' without one shows 4, 150, 600.
                If StockNo <> "" Then
                    QtyPO = "1"
                    dgItems.Rows.Add(ItemDesc, StockNo, Unit, Desc, Category, Remarks, QtyPO, pUnitPrice, pUnitPrice)
                Else
                    dgItems.Rows.Add(ItemDesc, StockNo, Unit, Desc, Category, Remarks, QtyPO, pUnitPrice, OrigPrice)
                End If


            Next
        End If
    End Sub

    ''' <summary>
    ''' Searches undeleted POs by the column named in CBList. Only the P.O. Number mode builds a new
    ''' paged adapter. The other modes bind the whole result as one table.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        DGList.DataSource = Nothing
        DGList.DataMember = Nothing
        DGList.Refresh()
        ' The CBList text is matched exactly, case included. Any text other than the three mode
        ' names lists every undeleted PO and ignores the keyword.
        If CBList.Text = "P.O. Number" Then
            Dim dtList As DataTable
            ' The keyword is escaped and wrapped in % on both sides, so it matches anywhere in
            ' po_num. This table only serves the row-count check, and str repeats the same SQL for
            ' the adapter.
            dtList = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where po_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and is_deleted = 0")


            Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where po_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and is_deleted = 0"

            ' When nothing matches, the grid is left unbound. pagingAdapter, scrollVal and the
            ' Prev/Next buttons keep their earlier state.
            If dtList.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                Dim con4 As New MySqlConnection(StrConnection)
                pagingAdapter = New MySqlDataAdapter(str, con4)
                pagingDS = New DataSet

                scrollVal = 0
                con4.Open()
                ' A new search starts from the first page.
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
                con4.Close()
                DGList.DataSource = pagingDS
                DGList.DataMember = "PO_List"

                btnListPrev.Enabled = False

                ' Fewer than 20 rows means the whole result fits on the first page. With 12
                ' matches Next is disabled, and with exactly 20 it stays enabled.
                If DGList.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If

        ElseIf CBList.Text = "I.A.R. Number" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where iar_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and is_deleted = 0")
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                ' Bound unpaged. The adapter, scrollVal and the Prev/Next buttons are not touched,
                ' so the paging buttons still move through the earlier paged query.
                DGList.DataSource = DT2
            End If
        ElseIf CBList.Text = "Received By" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where req_officer like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and is_deleted = 0")
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = DT2
            End If
        Else
            ' The fallback mode ignores txtSearch and lists every undeleted PO.
            Dim DT3 As DataTable
            DT3 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0")
            If DT3.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = DT3
            End If
        End If
        ' Writes the Edit/Delete text at once on every bound row, without waiting for the timer.
        For i = 0 To DGList.Rows.Count - 1
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next
    End Sub

    ''' <summary>
    ''' Runs the current search mode again, limited to del_date within the DTFrom–DTTo range. Unlike
    ''' btnSearch, every mode here is paged through a new adapter.
    ''' </summary>
    Private Sub DTFrom_ValueChanged(sender As Object, e As EventArgs) Handles DTFrom.ValueChanged
        DGList.DataSource = Nothing
        DGList.DataMember = Nothing
        DGList.Refresh()
        ' sfrom keeps DTFrom's time of day, so rows earlier on the start day are left out unless
        ' the picker sits at midnight.
        Dim sfrom As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' sTo is the last second of DTTo's day. Whatever time DTTo shows, adding one day to its
        ' date and taking away one second gives 23:59:59 on that same day, and BETWEEN includes
        ' both ends.
        Dim sTo As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' scrollVal is reset before the query, so it is 0 even when nothing matches and the grid
        ' stays empty.
        scrollVal = 0

        If CBList.Text = "P.O. Number" Then
            Dim dtList As DataTable
            dtList = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where po_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")


            Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where po_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0"

            If dtList.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                Dim con4 As New MySqlConnection(StrConnection)
                pagingAdapter = New MySqlDataAdapter(str, con4)
                pagingDS = New DataSet

                con4.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
                con4.Close()
                DGList.DataSource = pagingDS
                DGList.DataMember = "PO_List"

                btnListPrev.Enabled = False

                If DGList.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If
        ElseIf CBList.Text = "I.A.R. Number" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where iar_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date 
                                                BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")

            Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where iar_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date 
                                                BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0"
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                Dim con4 As New MySqlConnection(StrConnection)
                pagingAdapter = New MySqlDataAdapter(str, con4)
                pagingDS = New DataSet

                con4.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
                con4.Close()
                DGList.DataSource = pagingDS
                DGList.DataMember = "PO_List"

                btnListPrev.Enabled = False

                If DGList.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If
        ElseIf CBList.Text = "Received By" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where req_officer like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' 
                                                and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")

            Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where req_officer like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' 
                                                and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0"
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                Dim con4 As New MySqlConnection(StrConnection)
                pagingAdapter = New MySqlDataAdapter(str, con4)
                pagingDS = New DataSet

                con4.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
                con4.Close()
                DGList.DataSource = pagingDS
                DGList.DataMember = "PO_List"

                btnListPrev.Enabled = False

                If DGList.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If
        Else
            ' The fallback mode ignores the keyword and filters only by the date range.
            Dim DT3 As DataTable
            DT3 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                     from tbl_po_details where del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")

            Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                     from tbl_po_details where del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0"
            If DT3.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                Dim con4 As New MySqlConnection(StrConnection)
                pagingAdapter = New MySqlDataAdapter(str, con4)
                pagingDS = New DataSet

                con4.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
                con4.Close()
                DGList.DataSource = pagingDS
                DGList.DataMember = "PO_List"

                btnListPrev.Enabled = False

                If DGList.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
            End If
        End If

        ' Labels the rows in place, after whichever branch bound the grid.
        For i = 0 To DGList.Rows.Count - 1
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next

    End Sub

    ''' <summary>
    ''' Runs the same keyword and date filter as the DTFrom handler. Here every mode binds the whole
    ''' result unpaged, and scrollVal, the adapter and the Prev/Next buttons stay as they were.
    ''' </summary>
    Private Sub DTTo_ValueChanged(sender As Object, e As EventArgs) Handles DTTo.ValueChanged
        ' Only DataSource is cleared here. DataMember keeps its earlier value.
        DGList.DataSource = Nothing
        Dim sfrom As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim sTo As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        If CBList.Text = "P.O. Number" Then
            Dim dtList As DataTable
            dtList = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where po_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")
            If dtList.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = dtList
            End If
        ElseIf CBList.Text = "I.A.R. Number" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where iar_num like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' and del_date 
                                                BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = DT2
            End If
        ElseIf CBList.Text = "Received By" Then
            Dim DT2 As DataTable
            DT2 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                from tbl_po_details where req_officer like '%" & MySqlHelper.EscapeString(txtSearch.Text) & "%' 
                                                and del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")
            If DT2.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = DT2
            End If
        Else
            Dim DT3 As DataTable
            DT3 = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' 
                                                     from tbl_po_details where del_date BETWEEN '" & sfrom & "' AND '" & sTo & "' and is_deleted = 0")
            If DT3.Rows.Count < 1 Then
                MsgBox("No record found related on the entered keyword. Please try again.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Search Result")
            Else
                DGList.DataSource = DT3
            End If
        End If
        For i = 0 To DGList.Rows.Count - 1
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next
    End Sub

    ''' <summary>
    ''' A one-shot pass: it labels the first two columns of every row and sizes the columns, then
    ''' stops the timer. Load, the direct delete, View and Refresh each start it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If DGList.Rows.Count > 0 Then
            For i = 0 To DGList.Rows.Count - 1
                DGList.Rows(i).Cells(0).Value = "Edit"
                DGList.Rows(i).Cells(1).Value = "Delete"
            Next
        End If
        ' Mono's grid does not size its columns again when their values change.
        DGList.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        ' Stopping the timer here means each Start gives one tick, however many times Start was
        ' called before the tick.
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' Reloads the first unfiltered page from offset 0 and empties the details panel.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        DGList.DataSource = Nothing
        DGList.DataMember = Nothing
        DGList.Refresh()

        Dim dtList As DataTable = LocalConnect("Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0")

        Dim str As String = "Select po_num as 'P.O. Number', del_date as 'Date Accepted', req_officer as 'Received by', iar_num as 'I.A.R. Number' from tbl_po_details where is_deleted = 0"

        Dim con4 As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(str, con4)
        pagingDS = New DataSet

        ' Setting the offset back to 0 makes paging restart from the first page of the unfiltered
        ' list.
        scrollVal = 0
        con4.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
        con4.Close()
        DGList.DataSource = pagingDS
        DGList.DataMember = "PO_List"

        btnListPrev.Enabled = False

        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If
        ' Empties the details panel and its item grid, as the direct delete path does.
        dgItems.Rows.Clear()
        txtFund.Text = ""
        txtIAR.Text = ""
        txtPO.Text = ""
        cbOffice.Text = ""
        cbOfficer.Text = ""
        cbSupplier.Text = ""
        txtDate.Value = DateTime.Now
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Steps back one page with the adapter's current query.
    ''' </summary>
    Private Sub btnListPrev_Click(sender As Object, e As EventArgs) Handles btnListPrev.Click
        btnListNext.Enabled = True
        scrollVal -= 20
        ' Clear removes the rows but keeps the PO_List table, so the grid stays bound and shows
        ' the refilled rows.
        pagingDS.Clear()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
        ' The 0 floor is applied only after the Fill. The Fill therefore depends on Prev being
        ' disabled at offset 0: going from 20 to 0 refills the first page and disables Prev.
        If Not scrollVal > 0 Then
            btnListPrev.Enabled = False
            scrollVal = 0
        End If
        ' Paging refills the rows, so the Edit/Delete text is written again here.
        For i = 0 To DGList.Rows.Count - 1
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next
    End Sub

    ''' <summary>
    ''' Steps forward one page with the adapter's current query.
    ''' </summary>
    Private Sub btnListNext_Click(sender As Object, e As EventArgs) Handles btnListNext.Click
        ' A page with fewer than 20 rows is already the last one. With 45 rows the pages start at
        ' 0, 20 and 40, and at offset 40 there are 5 rows, so Next is disabled without another
        ' fetch.
        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListPrev.Enabled = True
            scrollVal += 20
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PO_List")
            ' A short or empty page disables Next. With exactly 40 rows, Next at offset 20 still
            ' sees 20 rows, so one more click fetches an empty page at offset 40 and then disables
            ' the button.
            If DGList.Rows.Count = 0 Or DGList.RowCount < 20 Then
                btnListNext.Enabled = False
            End If
            For i = 0 To DGList.Rows.Count - 1
                DGList.Rows(i).Cells(0).Value = "Edit"
                DGList.Rows(i).Cells(1).Value = "Delete"
            Next
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
    End Sub
End Class
