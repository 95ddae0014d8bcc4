' Lists acknowledgement receipts from tbl_ardetails in pages of 20, shows the items of a chosen
' receipt, and lets the user edit, delete or release them or export the receipt to an Excel
' template. The form-level scrollVal, pagingAdapter and pagingDS hold the current page. Load,
' refresh, search and the end-date filter each build a new adapter and data set, and the Prev and
' Next buttons refill through whichever adapter was built last. After every bind, Timer1 runs once
' to label the Edit and Delete cells. Item grid clicks defer a refresh that reloads both grids.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class frmSummaryofAR

    ''' <summary>
    ''' Zero-based offset of the first receipt on the current page; it starts at 0 and moves in
    ''' steps of 20.
    ''' </summary>
    Dim scrollVal As Integer
    ''' <summary>
    ''' Kept after a load so the paging buttons refill with the same query and parameters, which
    ''' keeps any search or date filter while paging.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Carries out deletes and releases; the form only supplies the receipt number, property number
    ''' and user name.
    ''' </summary>
    Dim clsPro As New clsProperty

    ''' <summary>
    ''' Binds the first page of undeleted receipts, using the current scrollVal as the offset, and
    ''' sets the paging buttons to match.
    ''' </summary>
    Private Sub frmSummaryofAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGItems.Rows.Clear()

        'Load the list of Acknowledgement Receipts
        Dim LoadQuery As String = "Select ar_no as 'AR Number', date_returned as 'Date Returned', office as 'Office', 
                                        tbl_ardetails.from as 'Accountable Officer', reason as 'Reason for Return', case tbl_ardetails.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_ardetails where is_deleted = 0"

        Dim sqlconn As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(LoadQuery, sqlconn)
        pagingDS = New DataSet
        sqlconn.Open()
        ' Fill skips scrollVal records and keeps at most 20 in the table named AR_List;
        ' DGList.DataMember below must use that same name.
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "AR_List")
        sqlconn.Close()
        DGList.DataSource = pagingDS
        DGList.DataMember = "AR_List"

        btnListPrev.Enabled = False
        ' The Status column still comes back in each row but is hidden from the list.
        DGList.Columns("Status").Visible = False

        ' A page with fewer than 20 rows must be the last one. A full page leaves Next enabled
        ' even when nothing follows; for example, with exactly 20 receipts, Next only disables
        ' itself after it loads an empty page.
        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If


        ' The Edit and Delete labels are written on the next tick, after this handler has
        ' returned, rather than here.
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Writes "Edit" and "Delete" into the first two cells of each row, ahead of the bound columns,
    ''' then resizes the columns to fit.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Paint the necessary columns in edit and delete button

        If (DGList.Rows.Count > 0) Then
            For i As Integer = 0 To DGList.Rows.Count - 1 Step 1
                DGList.Rows(i).Cells(0).Value = "Edit"
                DGList.Rows(i).Cells(1).Value = "Delete"
            Next
        End If

        ' Mono's grid does not size its columns again when their values change.
        DGList.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        ' Stopping here makes each Start a single tick, so every load, search or filter repaints
        ' once.
        Timer1.Stop()

    End Sub

    Private Sub DGList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGList.CellContentClick

    End Sub

    ''' <summary>
    ''' The column that was clicked sets the action: column 0 edits, column 1 deletes, and column 2
    ''' (the receipt number) shows the receipt's items below. Header clicks have a RowIndex below
    ''' zero and are ignored.
    ''' </summary>
    Private Sub DGList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGList.CellMouseClick
        'Option to Edit and Delete
        Dim ARNo As String
        Dim RR As String
        Dim From As String
        Dim theOffice As String
        Dim accOfficer As String

        If e.ColumnIndex = 0 Then

            'Edit Option
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            ' Cells 2 to 6 follow the query's column order after the two label cells: receipt
            ' number, date returned, office, accountable officer and reason.
            ARNo = DGList.Rows(e.RowIndex).Cells(2).Value.ToString()
            RR = DGList.Rows(e.RowIndex).Cells(6).Value.ToString()
            From = DGList.Rows(e.RowIndex).Cells(3).Value.ToString()
            theOffice = DGList.Rows(e.RowIndex).Cells(4).Value.ToString()
            accOfficer = DGList.Rows(e.RowIndex).Cells(5).Value.ToString()

            ' The date cell is read back as text and parsed, so the edit dialog gets a DateTime
            ' for its picker.
            Dim dateVal As DateTime = Convert.ToDateTime(From)

            frmAcknowledgementReceipt.lblARNo.Text = ARNo
            frmAcknowledgementReceipt.CBFrom.Enabled = False
            frmAcknowledgementReceipt.txtReason.Text = RR
            frmAcknowledgementReceipt.CBFrom.Text = accOfficer
            frmAcknowledgementReceipt.CBOffice.Text = theOffice
            frmAcknowledgementReceipt.CBOfficer.Text = accOfficer
            frmAcknowledgementReceipt.DateReturned.Value = dateVal
            frmAcknowledgementReceipt.Text = "Edit AR Details"
            ' The dialog opens modally. The list here is not reloaded after it closes.
            frmAcknowledgementReceipt.ShowDialog()

        ElseIf e.ColumnIndex = 1 Then

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            'Delete Uptade/Option           
            If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
                'Authorization Process 
                frmAuthorization.txtUsername.Text = ""
                ' The three fields are cleared before the dialog opens, so a role left over from
                ' an earlier authorization cannot satisfy the check below.
                frmAuthorization.txtPass.Text = ""
                frmAuthorization.lblRole.Text = ""
                frmAuthorization.ShowDialog()

                ' Supply officers and clients may delete only when the dialog reports an
                ' Administrator or Supervisor account. Any other result, including a cancelled
                ' dialog that leaves lblRole empty, ends in the permission message.
                If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                    'Proceed
                    If MsgBox("Are you sure you want to delete this Acknowledgment Receipt? This might cause inventory issues if property/ies under it is still in pending status", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Delete Record") = MsgBoxResult.Yes Then

                        'Get the Id of selected record and delete Record
                        Dim selectedARNo As String = DGList.Rows(e.RowIndex).Cells(2).Value.ToString()
                        Dim curUser As String = frmMain.lblUsername.Text

                        ' The record is deleted in clsProperty, which is passed the signed-in
                        ' user's name. The list stays as it is until it is refreshed.
                        clsPro.DeleteAR(selectedARNo, curUser)
                        'Refresh
                        MsgBox("Acknowledgment Receipt successfully deleted", MsgBoxStyle.OkOnly)

                    Else
                        MsgBox("Operation aborted. No records were modified.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Delete Record")
                    End If
                Else
                    MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Authorization Failed")
                End If
            Else
                ' All other roles go straight to the confirmation, with no authorization step.
                If MsgBox("Are you sure you want to delete this Acknowledgment Receipt?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Delete Record") = MsgBoxResult.Yes Then

                    'Get the Id of selected record and delete Record
                    Dim selectedARNo As String
                    Dim curUser As String

                    selectedARNo = DGList.Rows(e.RowIndex).Cells(2).Value.ToString()
                    curUser = frmMain.lblUsername.Text

                    clsPro.DeleteAR(selectedARNo, curUser)
                    'Refresh
                    MsgBox("Acknowledgment Receipt successfully deleted", MsgBoxStyle.OkOnly)

                Else
                    MsgBox("Operation aborted. No records were modified.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Delete Record")
                End If
            End If

        ElseIf e.ColumnIndex = 2 Then

            'View the Details

            If e.RowIndex < 0 Then
                Exit Sub
            End If

            ' Copies the clicked receipt's header into the detail boxes, then lists every
            ' undeleted item on that receipt.
            Dim ARNo_inner As String
            Dim RR_inner As String
            Dim From_inner As String
            Dim theOffice_inner As String
            Dim accOfficer_inner As String

            ARNo_inner = DGList.Rows(e.RowIndex).Cells(2).Value.ToString()
            RR_inner = DGList.Rows(e.RowIndex).Cells(6).Value.ToString()
            From_inner = DGList.Rows(e.RowIndex).Cells(3).Value.ToString()
            theOffice_inner = DGList.Rows(e.RowIndex).Cells(4).Value.ToString()
            accOfficer_inner = DGList.Rows(e.RowIndex).Cells(5).Value.ToString()

            ' The item rows are unbound, so clearing them here stops the items of the previous
            ' receipt from staying in the grid.
            DGItems.Rows.Clear()

            LblARNo.Text = ARNo_inner
            TxtDate.Text = From_inner
            txtOfficer.Text = accOfficer_inner
            txtOffice.Text = theOffice_inner
            txtReason.Text = RR_inner

            'Load the items of the selected AR
            Dim prepareItems As String = "Select tbl_aritems.pro_no, concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc) as 'Description', 
                                        tbl_property.amount, tbl_aritems.fund_cluster, tbl_property.unit, tbl_property.qty , case tbl_aritems.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_aritems left join tbl_property on 
                                        tbl_aritems.pro_no = tbl_property.property_no where tbl_aritems.ar_no = '" & MySqlHelper.EscapeString(ARNo_inner) & "' and tbl_aritems.is_deleted = 0"

            ' The items are left-joined to tbl_property, so an item with no matching property
            ' still appears. Its property fields are null, and ToString turns each of them into an
            ' empty string.
            Dim loadedItems As DataTable = LocalConnect(prepareItems)

            For Each row As DataRow In loadedItems.Rows
                Dim property_no As String = row(0).ToString()
                Dim PPEDescription As String = row(1).ToString()
                Dim PPEAmount As String = row(2).ToString()
                Dim itemFundCluster As String = row(3).ToString()
                Dim itemUnit As String = row(4).ToString()
                Dim itemQty As String = row(5).ToString()
                Dim itemStatus As String = row(6).ToString()

                ' Pending items get a "Claim" label in cell 0. Returned items get an empty,
                ' read-only cell 0, which the item click handler treats as nothing to claim.
                If itemStatus = "Pending" Then
                    DGItems.Rows.Add("Claim", itemQty, itemUnit, PPEDescription, PPEAmount, itemFundCluster, property_no, itemStatus)
                Else
                    Dim addedIndex As Integer = DGItems.Rows.Add("", itemQty, itemUnit, PPEDescription, PPEAmount, itemFundCluster, property_no, itemStatus)
                    ' Rows.Add returns the new row's index, which is used to lock that row's first
                    ' cell.
                    DGItems.Rows(addedIndex).Cells(0).ReadOnly = True
                End If

            Next row

        End If
    End Sub

    ''' <summary>
    ''' Reloads the current receipt's items and then the current page of the list, keeping
    ''' scrollVal, and starts Timer1 to relabel the rows.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        'Refresh the items
        Dim ARNo_inner As String
        Dim RR_inner As String
        Dim From_inner As String
        Dim theOffice_inner As String
        Dim accOfficer_inner As String

        ' The items are reloaded only when DGList has a current row. It reloads whichever receipt
        ' row is current, which can differ from LblARNo if another row was clicked since.
        If DGList.CurrentRow IsNot Nothing Then
        ARNo_inner = DGList.CurrentRow.Cells(2).Value.ToString()
        RR_inner = DGList.CurrentRow.Cells(6).Value.ToString()
        From_inner = DGList.CurrentRow.Cells(3).Value.ToString()
        theOffice_inner = DGList.CurrentRow.Cells(4).Value.ToString()
        accOfficer_inner = DGList.CurrentRow.Cells(5).Value.ToString()

        DGItems.Rows.Clear()

        LblARNo.Text = ARNo_inner
        TxtDate.Text = From_inner
        txtOfficer.Text = accOfficer_inner
        txtOffice.Text = theOffice_inner
        txtReason.Text = RR_inner

        'Load the pending items of the selected AR
        Dim prepareItems As String = "Select tbl_aritems.pro_no, concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc) as 'Description', 
                                        tbl_property.amount, tbl_aritems.fund_cluster, tbl_property.unit, tbl_property.qty , case tbl_aritems.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_aritems left join 
                                        tbl_property on tbl_aritems.pro_no = tbl_property.property_no where tbl_aritems.ar_no = '" & MySqlHelper.EscapeString(ARNo_inner) & "' and tbl_aritems.is_deleted = 0 and tbl_aritems.status = 0"

        ' This query adds status = 0, so after a refresh only pending items remain. Each of them
        ' is shown with a "Claim" label.
        Dim loadedItems As DataTable = LocalConnect(prepareItems)

        For Each row As DataRow In loadedItems.Rows
            Dim property_no As String = row(0).ToString()
            Dim PPEDescription As String = row(1).ToString()
            Dim PPEAmount As String = row(2).ToString()
            Dim itemFundCluster As String = row(3).ToString()
            Dim itemUnit As String = row(4).ToString()
            Dim itemQty As String = row(5).ToString()
            Dim itemStatus As String = row(6).ToString()
            DGItems.Rows.Add("Claim", itemQty, itemUnit, PPEDescription, PPEAmount, itemFundCluster, property_no, itemStatus)

        Next row
        End If

        'Update the List
        Dim LoadQuery As String = "Select ar_no as 'AR Number', date_returned as 'Date Returned', office as 'Office', 
                                        tbl_ardetails.from as 'Accountable Officer', reason as 'Reason for Return', case tbl_ardetails.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status'from tbl_ardetails where is_deleted = 0"

        ' Uses the unfiltered query again, so a search or date filter in effect is dropped while
        ' the page offset is kept.
        Dim sqlconn As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(LoadQuery, sqlconn)
        pagingDS = New DataSet
        sqlconn.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "AR_List1")
        sqlconn.Close()
        ' Clearing the data source first makes the grid rebind to the new data set and its table
        ' name, AR_List1.
        DGList.DataSource = Nothing
        DGList.DataSource = pagingDS
        DGList.DataMember = "AR_List1"

        ' Prev stays usable on any page after the first, unlike the initial load, which always
        ' disables it.
        btnListPrev.Enabled = scrollVal > 0
        DGList.Columns("Status").Visible = False

        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If

        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Fills the Excel template with the receipt shown in the detail boxes and the rows of DGItems.
    ''' The sheet holds two copies of the form, and Excel is left open and visible for the user to
    ''' print or save.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        'Collect the distinct PAR numbers of the listed properties

        Dim loopPar_ids As New List(Of String)

        For itemIndex As Integer = 0 To DGItems.Rows.Count - 1 Step 1
            Dim Pro_No As String = DGItems.Rows(itemIndex).Cells(6).Value

            ' Each property is expected to have at least one transfer row. Only the first row's
            ' par_no is used.
            Dim getParIDQuery As String = "Select par_no from tbl_transfer where property_no = '" + MySqlHelper.EscapeString(Pro_No) + "'"
            Dim getPIDDT As DataTable = LocalConnect(getParIDQuery)
            Dim theParNo As String = getPIDDT.Rows(0).Item(0).ToString()

            ' Only the first occurrence of each PAR number is kept, so three items under two PARs
            ' give a list of two.
            If loopPar_ids.Contains(theParNo) Then

            Else
                loopPar_ids.Add(theParNo)
            End If

        Next itemIndex

        ' For example, two PAR numbers, A and B, are joined into the single cell text "A, B".
        Dim parNumbers As String = String.Join(", ", loopPar_ids)


        Dim numVal As Integer = 6
        Dim count As Integer
        Dim count1 As Integer
        ' Row index just above the second copy's item block. It is incremented before each write,
        ' so that copy's first item goes to row 32, while the first copy starts at row 7 through
        ' numVal.
        count1 = 31
        Dim MyPath As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")
        ' Excel is reached by late binding, so every member used below is resolved at run time.
        Dim appExcel As Object = CreateObject("Excel.Application")
        Try
        Dim theDoc As Object = appExcel.Workbooks.Open(MyPath + "\Acknowledgement Receipt.xltx")
        Dim my_sheet As Object = theDoc.WorkSheets(1)

        With my_sheet

            ' The first copy's header fields. The cell coordinates follow the template's layout.
            .cells(5, 9) = LblARNo.Text
            .cells(17, 4) = parNumbers
            .cells(18, 4) = TxtDate.Text
            .cells(18, 9) = txtOffice.Text
            .cells(19, 4) = txtReason.Text
            .cells(22, 7) = txtOfficer.Text
            'Supply Officer Name
            .cells(24, 3) = frmMain.lblUsername.Text.Trim

            ' The same fields again for the second copy, 25 rows lower.
            .cells(30, 9) = LblARNo.Text
            .cells(42, 4) = parNumbers
            .cells(43, 4) = TxtDate.Text
            .cells(43, 9) = txtOffice.Text
            .cells(44, 4) = txtReason.Text
            .cells(47, 7) = txtOfficer.Text
            'Supply Officer Name
            .cells(49, 3) = frmMain.lblUsername.Text.Trim
            ' Past ten items, each copy gets a row more for each further item, inserted among its
            ' item rows, so the items stay above its PAR number, date, office and reason.
            For extra As Integer = 11 To DGItems.Rows.Count
                ' Each copy has 10 item rows: 7 to 16 and 32 to 41. For each item past ten, a row
                ' is inserted at the end of the lower block first, then at row 17 in the upper
                ' block. The upper insert moves the lower block down one row, so count1 is
                ' incremented to follow it. With 12 items, rows are inserted at 42 and 17, then at
                ' 43 and 17, which leaves count1 at 33.
                .Range("A" & (count1 + 11)).EntireRow.Insert()
                .Range("A17").EntireRow.Insert()
                count1 += 1
            Next
            ' Item n goes to row 7 + n in the first copy and to row count1 + 1 + n in the second.
            For count = 0 To DGItems.Rows.Count - 1
                numVal += 1
                count1 += 1
                For i As Integer = 0 To DGItems.Columns.Count - 1 Step 1
                    Select Case i
                        ' Grid cells 1 to 3 (quantity, unit, description) go to sheet columns 2 to
                        ' 4. Cell 0, the claim label, and the status cell fall through to Case
                        ' Else and are not written.
                        Case 1
                            'clmQTY
                            .cells(numVal, i + 1) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 1) = DGItems.Rows(count).Cells(i).Value
                        Case 2
                            'clmUnit
                            .cells(numVal, i + 1) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 1) = DGItems.Rows(count).Cells(i).Value
                        Case 3
                            'clmDescription
                            .cells(numVal, i + 1) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 1) = DGItems.Rows(count).Cells(i).Value
                        ' Price, fund cluster and property number (cells 4 to 6) are moved four
                        ' columns to the right, into sheet columns 8 to 10.
                        Case 4
                            'clmUnitPrice
                            .cells(numVal, i + 4) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 4) = DGItems.Rows(count).Cells(i).Value
                        Case 5
                            'clmFundCluster
                            .cells(numVal, i + 4) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 4) = DGItems.Rows(count).Cells(i).Value
                        Case 6
                            'clmPropertyNO
                            .cells(numVal, i + 4) = DGItems.Rows(count).Cells(i).Value
                            .cells(count1, i + 4) = DGItems.Rows(count).Cells(i).Value
                        Case Else

                    End Select
                Next i
            Next
        End With

        Catch
            ' On any error, the Excel instance is closed before the exception is rethrown, so no
            ' hidden Excel process is left behind.
            appExcel.Quit()
            Throw
        End Try
        ' Reached only on success. The workbook is shown as filled and has not been saved.
        appExcel.Visible = True

    End Sub

    ''' <summary>
    ''' Steps back one page through the last-built adapter, which keeps its query and parameters.
    ''' For example, an offset of 40 refills rows 20 to 39, and an offset of 20 refills rows 0 to 19
    ''' and disables Prev.
    ''' </summary>
    Private Sub btnListPrev_Click(sender As Object, e As EventArgs) Handles btnListPrev.Click
        'List View Navigation
        btnListNext.Enabled = True

        scrollVal = scrollVal - 20

        ' The table is emptied first so that Fill replaces the page instead of appending to it.
        pagingDS.Clear()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, DGList.DataMember)

        'Disable prev button if already in first page
        If scrollVal <= 0 Then
            ' The offset is floored at 0, so the next Next starts from the first page.
            btnListPrev.Enabled = False
            scrollVal = 0
        End If

        'Paint the necessary columns in edit and delete button
        For i As Integer = 0 To DGList.Rows.Count - 1 Step 1
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next

    End Sub
    ''' <summary>
    ''' Moves the offset forward 20 rows, then refills only when the page being left was full.
    ''' </summary>
    Private Sub btnListNext_Click(sender As Object, e As EventArgs) Handles btnListNext.Click

        btnListPrev.Enabled = True
        scrollVal = scrollVal + 20

        ' 1 - 20 Rows per Page/Scroll
        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            pagingDS.Clear()
            ' Fills the table named by DGList.DataMember, which is the table bound by the last
            ' load, refresh, search or filter.
            pagingAdapter.Fill(pagingDS, scrollVal, 20, DGList.DataMember)
            'Check if the page actaully has a value
            If DGList.Rows.Count = 0 Or DGList.RowCount < 20 Then
                btnListNext.Enabled = False
            End If

            'Paint the necessary columns in edit and delete button
            For i As Integer = 0 To DGList.Rows.Count - 1 Step 1
                DGList.Rows(i).Cells(0).Value = "Edit"
                DGList.Rows(i).Cells(1).Value = "Delete"
            Next
        End If


    End Sub

    ''' <summary>
    ''' Searches undeleted receipts by a substring of the receipt number, office or accountable
    ''' officer. Any date filter is not applied here.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        'Searching
        Dim searchVal As String = txtSearch.Text.Trim()

        Dim LoadQuery As String = "Select ar_no as 'AR Number', date_returned as 'Date Returned', office as 'Office', 
                                        tbl_ardetails.from as 'Accountable Officer', reason as 'Reason for Return', case tbl_ardetails.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_ardetails where is_deleted = 0 and (ar_no like @search
                                        or office like @search or tbl_ardetails.from like @search)"

        Dim sqlconn As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(LoadQuery, sqlconn)
        ' The trimmed text is bound as a parameter and wrapped in % signs, so it matches anywhere
        ' in each field. Empty text becomes "%%", which matches every non-null value.
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & searchVal & "%")
        pagingDS = New DataSet
        sqlconn.Open()
        ' The offset is reset, so the result opens at the first record.
        scrollVal = 0
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "AR_List2")
        sqlconn.Close()
        ' Unbinding first makes the grid rebuild its columns for the new table name, AR_List2.
        DGList.DataSource = Nothing
        DGList.DataSource = pagingDS
        DGList.DataMember = "AR_List2"

        btnListPrev.Enabled = False
        DGList.Columns("Status").Visible = False

        If DGList.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If

        Timer1.Start()
    End Sub

    Private Sub DTFrom_ValueChanged(sender As Object, e As EventArgs) Handles DTFrom.ValueChanged

    End Sub

    ''' <summary>
    ''' Filters by date returned whenever the end date changes, and also applies the search text
    ''' when there is any. The start date's own handler is empty, so changing only the start date
    ''' does not reload the list.
    ''' </summary>
    Private Sub DTTo_ValueChanged(sender As Object, e As EventArgs) Handles DTTo.ValueChanged
        'Filter Sort
        DGList.DataSource = Nothing

        Dim searchVal As String = txtSearch.Text.Trim()

        Dim from As String
        Dim [to] As String

        ' Both dates are formatted as invariant yyyy-MM-dd, which drops the time of day. BETWEEN
        ' includes both end dates.
        from = DTFrom.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        [to] = DTTo.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        scrollVal = 0

        ' An empty search box selects the query without the LIKE clause, so it is not bound as
        ' "%%". Otherwise, the search and date conditions must both match.
        If searchVal = "" Then
            Dim LoadQuery As String = "Select ar_no as 'AR Number', date_returned as 'Date Returned', office as 'Office', 
                                        tbl_ardetails.from as 'Accountable Officer', reason as 'Reason for Return', case tbl_ardetails.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_ardetails where is_deleted = 0 and date_returned between @dateFrom AND @dateTo"

            Dim sqlconn As New MySqlConnection(StrConnection)
            pagingAdapter = New MySqlDataAdapter(LoadQuery, sqlconn)
            ' Both dates are bound as parameters rather than joined into the SQL text.
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@dateFrom", from)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@dateTo", [to])
            pagingDS = New DataSet
            sqlconn.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "AR_List3")
            sqlconn.Close()
            DGList.DataSource = pagingDS
            DGList.DataMember = "AR_List3"

            btnListPrev.Enabled = False
            DGList.Columns("Status").Visible = False

            If DGList.RowCount < 20 Then
                btnListNext.Enabled = False
            Else
                btnListNext.Enabled = True
            End If

            Timer1.Start()

        Else
            'Contained searchVal on and filtered date
            Dim LoadQuery As String = "Select ar_no as 'AR Number', date_returned as 'Date Returned', office as 'Office', 
                                        tbl_ardetails.from as 'Accountable Officer', reason as 'Reason for Return', case tbl_ardetails.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_ardetails where is_deleted = 0 and (ar_no like @search
                                        or office like @search or tbl_ardetails.from like @search) and date_returned 
                                        between @dateFrom AND @dateTo"

            Dim sqlconn As New MySqlConnection(StrConnection)
            pagingAdapter = New MySqlDataAdapter(LoadQuery, sqlconn)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & searchVal & "%")
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@dateFrom", from)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@dateTo", [to])
            pagingDS = New DataSet
            sqlconn.Open()
            ' This fill returns to the table name AR_List, the one used by the initial load.
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "AR_List")
            sqlconn.Close()
            DGList.DataSource = pagingDS
            DGList.DataMember = "AR_List"

            btnListPrev.Enabled = False
            DGList.Columns("Status").Visible = False

            If DGList.RowCount < 20 Then
                btnListNext.Enabled = False
            Else
                btnListNext.Enabled = True
            End If

            Timer1.Start()

        End If

    End Sub
    Private Sub DGItems_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGItems.CellContentClick

    End Sub

    ''' <summary>
    ''' Releases the clicked pending item and then always schedules a refresh of both grids, using
    ''' the receipt number shown in LblARNo.
    ''' </summary>
    Private Sub DGItems_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGItems.CellMouseClick
        'Claim Button

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim selectedARNo As String = LblARNo.Text.Trim
        Dim selectedPRO As String = DGItems.Rows(e.RowIndex).Cells(6).Value

        If e.ColumnIndex = 0 Then

            ' An empty first cell marks an item that was already returned, so clicking it does
            ' nothing.
            If (DGItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "") Then

            Else
                If MsgBox("Release/return the property to the accountable officer?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Return Property") = MsgBoxResult.Yes Then

                    'Update the AR Items to status 1, check if all item is already returned and update the main property to the status of ok
                    Dim curUser As String = frmMain.lblUsername.Text
                    ' clsProperty receives the receipt number, the property number from cell 6 and
                    ' the current user, and performs the release.
                    clsPro.ReleaseAR(selectedARNo, selectedPRO, curUser)

                    MsgBox("Property released/returned. Records updated.", MsgBoxStyle.Information, "Record Saved")
                Else
                    MsgBox("Operation canceled.")
                End If
            End If

        End If

        ' This runs after any non-header click in the item grid, not only a claim. The items then
        ' shrink to pending ones and the list reloads, once the click is handled: Mono's grid
        ' reads the clicked cell again after this handler returns.
        BeginInvoke(New MethodInvoker(Sub() btnRefresh_Click(sender, e)))
    End Sub

End Class
