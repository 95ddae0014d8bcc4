' Shows a paged list of RIS numbers drawn from stock-card lines and lets the user filter it by
' date range and text. For a chosen RIS it can show its lines, open it for editing in frmIssuance,
' or delete it. The two grids page independently: DGSummary through listAdapter, listDS and
' listScrollVal, and dgRISDetails through pagingAdapter, pagingDS and scrollVal. Each load stores
' its adapter, so the Prev and Next buttons re-run that same query at a new offset in steps of 20
' rows. The first two summary columns hold Edit and Delete captions, rewritten after loads and
' pages, partly by the one-shot Timer1. Deleting needs the details grid filled for that RIS first,
' which the delete branch does by calling the cell-click handler itself.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Globalization

Public Class frmSummaryRIS
    Dim Report As New clsIssuance
    Dim ExcelReport As New clsReports
    ''' <summary>
    ''' Supplies the RIS header, its lines and its PAR/ICS property lists when editing, and performs
    ''' the line and RIS deletes.
    ''' </summary>
    Dim Issuance As New clsIssuance
    ''' <summary>
    ''' Supplies the items of a purchase order, used to fill the edit form's stock and description
    ''' dropdown columns.
    ''' </summary>
    Dim Stock As New clsStock
    ''' <summary>
    ''' Only a change of the To picker reloads the list here; a change of DTFrom alone takes effect
    ''' on the next To change or search click.
    ''' </summary>
    Private Sub DTTo_ValueChanged(sender As Object, e As EventArgs) Handles DTTo.ValueChanged
        ' The invariant culture keeps the text in the yyyy-MM-dd HH:mm:ss form whatever the
        ' Windows locale. The To bound is taken as the end of its day.
        Dim StartDate As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim EndDate As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' The grid is unbound before the range check, so an invalid range leaves the list empty
        ' rather than showing the old page.
        DGSummary.DataSource = Nothing
        DGSummary.DataMember = Nothing
        DGSummary.Refresh()
        ' This compares the full values, times included, while EndDate uses only the date part of
        ' DTTo.
        If (DTFrom.Value > DTTo.Value) Then
            MsgBox("Invalid date range. From date cannot be greater than the To date.", vbInformation, "Date Filter")
        Else
            Dim Search As String = txtSearch.Text.Trim
            Static Query As String = ""
            ' With an empty search the query has no LIKE terms, and the @Search parameter added
            ' below goes unused. Otherwise "abc" becomes the pattern %abc%, matching office,
            ' supply type or RIS number anywhere in the text.
            If Search = "" Then
                ' Grouping by the RIS number yields one row per RIS, however many stock-card lines
                ' it has.
                Query = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN @StartDate and @EndDate group by tbl_stockcard.ris"
            Else
                Query = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where (tbl_ris.office Like @Search or
                                                tbl_items.type Like @Search or tbl_stockcard.ris like @Search) and tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN @StartDate and @EndDate group by tbl_stockcard.ris"
            End If
            Dim cnn As MySqlConnection = New MySqlConnection(StrConnection)
            listAdapter = New MySqlDataAdapter(Query, cnn)
            listAdapter.SelectCommand.Parameters.AddWithValue("@Search", "%" & Search & "%")
            listAdapter.SelectCommand.Parameters.AddWithValue("@StartDate", StartDate)
            listAdapter.SelectCommand.Parameters.AddWithValue("@EndDate", EndDate)
            listDS = New DataSet()
            ' The offset is reset before the Fill, so a new filter always opens on its first page.
            listScrollVal = 0
            cnn.Open()
            ' Fill skips listScrollVal rows and keeps at most 20. For example, 40 shows
            ' result rows 41 to 60.
            listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
            cnn.Close()
            DGSummary.DataSource = listDS
            DGSummary.DataMember = "RIS_Summary"

            btnListPrev.Enabled = False
            ' Fewer than 20 rows means there is no further page. Exactly 20 rows leaves Next
            ' enabled even with no 21st row; the next click then fills an empty page and disables
            ' it.
            If DGSummary.RowCount < 20 Then
                btnListNext.Enabled = False
            Else
                btnListNext.Enabled = True
            End If
            ' Columns 0 and 1 carry the Edit and Delete captions that DGSummary_CellContentClick
            ' reacts to; the bound RIS columns follow from column 2.
            If DGSummary.Rows.Count > 0 Then
                For x As Integer = 0 To DGSummary.Rows.Count - 1
                    DGSummary.Rows(x).Cells(0).Value = "Edit"
                    DGSummary.Rows(x).Cells(1).Value = "Delete"
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Row offset of the details grid's paged Fill, moved in steps of 20; the summary list has its
    ''' own, listScrollVal. Each new load starts at the first page.
    ''' </summary>
    Dim scrollVal As Integer

    ''' <summary>
    ''' The details grid's query; the summary list's is listAdapter, so Prev and Next on each grid
    ''' page its own query.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the RIS_Details table bound to dgRISDetails; the page buttons clear and refill it in
    ''' place, so the grid binding stays.
    ''' </summary>
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Each load replaces this with its own query and parameters, so the list's Prev and Next page
    ''' through whichever filter was applied last.
    ''' </summary>
    Dim listAdapter As MySqlDataAdapter
    Dim listDS As DataSet
    ''' <summary>
    ''' Row offset of the summary list, moved in steps of 20 and reset to 0 by every load except
    ''' this form's first one, where it still holds its default 0.
    ''' </summary>
    Dim listScrollVal As Integer
    Private Sub frmSummaryRIS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Query As String
        ' The first load has no text or date filter, so every RIS with stock-card lines is listed.
        Query = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null
                                                group by tbl_stockcard.ris"
        Dim cnn As MySqlConnection = New MySqlConnection(StrConnection)
        listAdapter = New MySqlDataAdapter(Query, cnn)
        listDS = New DataSet()
        cnn.Open()
        listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
        cnn.Close()
        DGSummary.DataSource = listDS
        DGSummary.DataMember = "RIS_Summary"

        btnListPrev.Enabled = False
        If DGSummary.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If
        ' The timer's first tick writes the Edit and Delete captions and sizes the columns, since
        ' this load does not write them itself.
        Timer1.Start()
        ToolTip1.SetToolTip(btnExport, "Export form to Excel File.")
        ToolTip1.SetToolTip(Button1, "Search record.")
        ToolTip1.SetToolTip(btnListNext, "View next page.")
        ToolTip1.SetToolTip(btnListPrev, "View previous page.")
        ' The details' paging buttons start disabled; the list's Next keeps the RowCount check above.
        btnDetailsNext.Enabled = False
        btnDetailsPrev.Enabled = False
        btnListPrev.Enabled = False

    End Sub

    Private Sub CBSortBy_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub CBList_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DGSummary.DataSource = Nothing
        DGSummary.DataMember = Nothing
        DGSummary.Refresh()
        Dim StartDate As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim EndDate As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)

        Dim Search As String = txtSearch.Text.Trim
        ' The text is escaped for a query built by concatenation; the list query below passes the
        ' raw text as a parameter instead.
        Dim SafeSearch As String = MySqlHelper.EscapeString(Search)
        Dim dt As DataTable = LocalConnect("select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_ris.office Like '%" & SafeSearch & "%' or
                                                tbl_items.type Like '%" & SafeSearch & "%' or tbl_stockcard.ris like '%" & SafeSearch & "%' and tbl_stockcard.ris is not null
                                                group by tbl_stockcard.ris")
        Static Query As String = ""
        If Search = "" Then

            ' Unlike the date handler's empty-search query, this one keeps only lines whose RIS
            ' has a tbl_ris row, because the left join leaves ris_no null for the others.
            Query = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_ris.ris_no is not null and tbl_stockcard.date 
                                                BETWEEN @StartDate and @EndDate group by tbl_stockcard.ris"
        Else

            Query = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where (tbl_ris.office Like @Search or
                                                tbl_items.type Like @Search or tbl_stockcard.ris like @Search) and tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN @StartDate and @EndDate group by tbl_stockcard.ris"
        End If
        Dim cnn As MySqlConnection = New MySqlConnection(StrConnection)
        listAdapter = New MySqlDataAdapter(Query, cnn)
        listAdapter.SelectCommand.Parameters.AddWithValue("@Search", "%" & Search & "%")
        listAdapter.SelectCommand.Parameters.AddWithValue("@StartDate", StartDate)
        listAdapter.SelectCommand.Parameters.AddWithValue("@EndDate", EndDate)
        listDS = New DataSet()
        ' A new search starts at the first page, whatever page was showing.
        listScrollVal = 0
        cnn.Open()
        listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
        cnn.Close()
        DGSummary.DataSource = listDS
        DGSummary.DataMember = "RIS_Summary"
        btnListPrev.Enabled = False
        If DGSummary.RowCount < 20 Then
            btnListNext.Enabled = False
        Else
            btnListNext.Enabled = True
        End If
        If DGSummary.Rows.Count > 0 Then
            For x As Integer = 0 To DGSummary.Rows.Count - 1
                DGSummary.Rows(x).Cells(0).Value = "Edit"
                DGSummary.Rows(x).Cells(1).Value = "Delete"
            Next
        End If
    End Sub
    ''' <summary>
    ''' Column 0 (Edit), column 1 (Delete) and column 2 (the RIS number) each start a different
    ''' action; every branch reads the RIS from column 2 of the current row.
    ''' </summary>
    Private Sub DGSummary_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGSummary.CellContentClick
        If e.ColumnIndex = 0 Then
            Dim RIS As String = DGSummary.CurrentRow.Cells(2).Value.ToString
            ' An RIS with any transfer row naming a receiving officer is blocked from editing.
            Dim ISTransfered As DataTable = LocalConnect("Select * from tbl_transfer where ris_no = '" & MySqlHelper.EscapeString(RIS) & "' and to_officer <> ''")
            If ISTransfered.Rows.Count > 0 Then
                MsgBox("Items under this RIS no. already transfered to other employee. Please contact system administrator for assistance.", vbExclamation, "Information")
            Else
                If MsgBox("Are you sure you want to edit this RIS Details?. This might cause inconsistent data and error in other record especially if the items under this RIS is already used or transferred to other employee. Continue?", vbExclamation + vbYesNo, "Warning.") = vbNo Then
                    MsgBox("Operation aborted. No records were edited or altered.", vbInformation, "Information")
                Else
                    ' frmIssuance is the form's default instance, so every field and list is reset
                    ' before this RIS is loaded into it; values from an earlier edit would
                    ' otherwise remain.
                    Timer1.Start()
                    frmIssuance.lblTitle.Text = "Edit Issuance Details"
                    frmIssuance.Text = "Edit Issuance Details"
                    frmIssuance.dgRecord.Rows.Clear()
                    frmIssuance.dgICS.Rows.Clear()
                    frmIssuance.dgPAR.Rows.Clear()
                    frmIssuance.cbPO.Text = ""
                    frmIssuance.cbPO.Items.Clear()
                    frmIssuance.txtRequested.Text = ""
                    frmIssuance.txtRequested.Items.Clear()
                    frmIssuance.txtOffice.Text = ""
                    frmIssuance.txtOffice.Items.Clear()
                    frmIssuance.txtSupplier.Text = ""
                    frmIssuance.txtFund.Text = ""
                    frmIssuance.cbReceived.Text = ""
                    frmIssuance.cbReceived.Items.Clear()
                    frmIssuance.cbIssuedBy.Text = ""
                    frmIssuance.cbIssuedBy.Items.Clear()
                    frmIssuance.txtRIS.Text = RIS
                    frmIssuance.clmStockNo.Items.Clear()
                    frmIssuance.clmDesc.Items.Clear()
                    Dim Details As DataTable = Issuance.DisplayRIS(RIS)
                    ' The purchase order of the first row also keys both property lookups below,
                    ' so DisplayRIS must return at least one row for this RIS.
                    Dim PurchaseOrder As String = Details.Rows(0).Item(7).ToString
                    Static ReceivedDate As String
                    Static RISReceived As String
                    ' Only the first row is used, because the loop exits after one pass; the
                    ' header fields it fills are then locked against change.
                    For Each row As DataRow In Details.Rows
                        Dim RISPO As String = row.Item(7).ToString
                        Dim RISRequested As String = row.Item(0).ToString
                        Dim RISOffice As String = row.Item(1).ToString
                        Dim RISSupplier As String = row.Item(6).ToString
                        Dim RISFund As String = row.Item(8).ToString
                        ReceivedDate = row.Item(9).ToString
                        RISReceived = row.Item(5).ToString
                        Dim RISIssuer As String = row.Item(4).ToString
                        frmIssuance.cbPO.Text = RISPO
                        frmIssuance.cbPO.Enabled = False
                        frmIssuance.txtRequested.Text = RISRequested
                        frmIssuance.txtRequested.Enabled = False
                        frmIssuance.txtOffice.Text = RISOffice
                        frmIssuance.txtOffice.Enabled = False
                        frmIssuance.txtSupplier.Text = RISSupplier
                        frmIssuance.txtFund.Text = RISFund
                        frmIssuance.txtFund.Enabled = False
                        frmIssuance.DTReceived.Value = Convert.ToDateTime(ReceivedDate)
                        frmIssuance.cbReceived.Text = RISReceived
                        frmIssuance.cbIssuedBy.Text = RISIssuer
                        frmIssuance.cbIssuedBy.Enabled = False

                        Dim PurchaseRequest As DataTable = Stock.ListStockPerPO(RISPO)
                        For Each row1 As DataRow In PurchaseRequest.Rows
                            Dim StockItem As String = row1.Item(1).ToString
                            Dim brand As String = row1.Item(2).ToString
                            Dim combobrand As String = StockItem + ", " + brand
                            Dim StockNo As String = row1.Item(0).ToString
                            Dim Unit As String = row1.Item(4).ToString
                            Dim price As String = row1.Item(6).ToString
                            Dim ExpDate As String = row1.Item(5).ToString
                            ' Stock numbers and "item, brand" texts are added only once each, so
                            ' the dropdown columns hold no duplicates even when the PO lists an
                            ' item twice.
                            If frmIssuance.clmStockNo.Items.Contains(StockNo) = True Then
                            Else
                                frmIssuance.clmStockNo.Items.AddRange(New Object() {row1.Item(0).ToString})
                            End If
                            If frmIssuance.clmDesc.Items.Contains(combobrand) = True Then
                            Else
                                frmIssuance.clmDesc.Items.AddRange(New Object() {combobrand})
                            End If
                        Next
                        Exit For
                    Next
                    ' Each line of the RIS becomes a dgRecord row, with "Remove" in its first
                    ' cell; its stock number and description are added to the dropdowns if the PO
                    ' list lacked them.
                    Dim RecordDetails As DataTable = Issuance.DisplayDTRIS(RIS)
                    For Each row1 As DataRow In RecordDetails.Rows
                        Dim StockNo As String = row1.Item(0).ToString
                        Dim StockUnit As String = row1.Item(1).ToString
                        Dim StockDetails As String = row1.Item(2).ToString
                        Dim Qty As String = row1.Item(3).ToString
                        Dim Balance As String = row1.Item(4).ToString
                        Dim Remarks As String = row1.Item(5).ToString
                        If frmIssuance.clmStockNo.Items.Contains(StockNo) Then
                        Else
                            frmIssuance.clmStockNo.Items.AddRange(New Object() {StockNo})
                        End If
                        If frmIssuance.clmDesc.Items.Contains(StockDetails) = True Then
                        Else
                            frmIssuance.clmDesc.Items.AddRange(New Object() {StockDetails})
                        End If
                        frmIssuance.dgRecord.Rows.Add("Remove", StockNo, StockUnit, StockDetails, Qty, Balance, Remarks)
                    Next
                    frmIssuance.clmPARProNo.Items.Clear()
                    frmIssuance.clmPARPPE.Items.Clear()
                    frmIssuance.clmPARDesc.Items.Clear()
                    ' True selects the PAR property list and False, further down, the ICS list.
                    ' Both are filtered by this RIS and the purchase order taken from the first
                    ' header row.
                    Dim distinctPARDetails As DataTable = Issuance.ListPropertyUnderRIS(RIS, True, PurchaseOrder)
                    Dim ParType As String = RISReceived
                    ' When the RIS has no PAR property, no dgPAR row is added.
                    If distinctPARDetails.Rows.Count < 1 Then
                        Dim PARNo As String()
                        PARNo = ParType.Split()
                        Dim PropertyNo As String = ""
                        If PARNo(0) = "" Then
                        Else
                            For Each par As String In PARNo
                                If par <> "" Then PropertyNo += par(0)
                            Next
                        End If
                    Else
                        ' The list is queried again here rather than reusing distinctPARDetails;
                        ' each property becomes a dgPAR row with its unit value in two columns.
                        For Each row1 As DataRow In Issuance.ListPropertyUnderRIS(RIS, True, PurchaseOrder).Rows
                            Dim PARNo As String = row1.Item(6).ToString
                            Dim ProNo As String = row1.Item(1).ToString
                            Dim PPE As String = row1.Item(2).ToString
                            Dim PropDesc As String = row1.Item(3).ToString
                            Dim IssuedBy As String = row1.Item(4).ToString
                            Dim propertyNo1 As String = row1.Item(0).ToString
                            Dim UnitVal As String = row1.Item(9).ToString
                            Dim PropertyNum As String = row1.Item(0).ToString
                            Dim ExpirationDate As String = row1.Item(7).ToString
                            Dim lastIssuer As String = row1.Item(10).ToString
                            If frmIssuance.clmPARProNo.Items.Contains(propertyNo1) = True Then
                            Else
                                frmIssuance.clmPARProNo.Items.AddRange(New Object() {propertyNo1})
                            End If
                            If frmIssuance.clmPARPPE.Items.Contains(PPE) = True Then
                            Else
                                frmIssuance.clmPARPPE.Items.AddRange(New Object() {PPE})
                            End If
                            If frmIssuance.clmPARDesc.Items.Contains(PropDesc & ", " & IssuedBy) = True Then
                            Else
                                frmIssuance.clmPARDesc.Items.AddRange(New Object() {PropDesc & ", " & IssuedBy})
                            End If
                            frmIssuance.dgPAR.Rows.Add("Remove", PARNo, ProNo, PPE, PropDesc & ", " & IssuedBy, propertyNo1, UnitVal, UnitVal)

                            ' txtPAR takes the last issuer from the first row that finds it empty,
                            ' so later rows do not overwrite it.
                            If frmIssuance.txtPAR.Text = "" And frmIssuance.dgPAR.Item(1, 0).ToString <> "" Then
                                frmIssuance.txtPAR.Text = lastIssuer
                            End If
                        Next
                    End If
                    Dim distinctPARDetails1 As DataTable = Issuance.ListPropertyUnderRIS(RIS, False, PurchaseOrder)
                    Dim ParType1 As String = RISReceived

                    If distinctPARDetails1.Rows.Count < 1 Then
                        Dim ICSNo As String()
                        ICSNo = ParType1.Split()
                        Dim PropertyNo As String = ""
                        If ICSNo(0) = "" Then
                        Else
                            For Each par As String In ICSNo
                                If par <> "" Then PropertyNo += par(0)
                            Next
                        End If
                    Else
                        For Each row1 As DataRow In Issuance.ListPropertyUnderRIS(RIS, False, PurchaseOrder).Rows
                            Dim ICSNo As String = row1.Item(6).ToString
                            Dim ICSProNo As String = row1.Item(1).ToString
                            Dim ICSPPE As String = row1.Item(2).ToString
                            Dim ICSPropDesc As String = row1.Item(3).ToString
                            Dim ICSIssuedBy As String = row1.Item(4).ToString
                            Dim ICSPropertyNo1 As String = row1.Item(0).ToString
                            Dim ICSUnitVal As String = row1.Item(9).ToString
                            Dim ICSPropertyNo As String = row1.Item(0).ToString
                            Dim ICSExpirationDate As String = row1.Item(7).ToString
                            Dim ICSlastIssuer As String = row1.Item(10).ToString
                            Dim IsICSTransfer As String = row1.Item(11).ToString
                            ' ICS rows with an empty last-issuer column are left out; column 11
                            ' fills the transfer flag in the last dgICS column.
                            If ICSlastIssuer = "" Then
                            Else
                                frmIssuance.dgICS.Rows.Add("Remove", ICSNo, ICSProNo, ICSPPE, ICSPropDesc & ", " & ICSIssuedBy, ICSPropertyNo1, ICSUnitVal, ICSUnitVal, IsICSTransfer)
                            End If
                        Next
                    End If

                    ' The edit form is modal, so this handler finishes only after it closes.
                    frmIssuance.ShowDialog()
                End If

            End If

        ElseIf e.ColumnIndex = 2 Then
            Timer1.Start()
            Dim RIS As String = DGSummary.CurrentRow.Cells(2).Value.ToString
            Dim Details As DataTable = Issuance.DisplayDTRIS(RIS)
            ' Unbound first: Mono's grid throws when DataMember changes while it is still bound.
            dgRISDetails.DataSource = Nothing
            dgRISDetails.DataMember = ""
            ' The group box caption carries the RIS shown; btnRefresh_Click reads it back as the
            ' RIS to reload.
            GroupBox2.Text = RIS
            ' The first part lists the stock-card lines of the RIS, one per stock number. The
            ' second adds property rows with no stock number whose PAR appears in a transfer of
            ' this RIS, leaving out deleted ones. Both parts use @RIS, bound once below.
            Dim StockQuery As String = "Select tbl_stockcard.stock_no As 'Stock/ Property No.', concat(tbl_items.items, ', ', tbl_items.description) as 'Item Description'
                                        , tbl_items.unit as 'Unit', tbl_stockcard.qty as 'QTY', tbl_stockcard.remarks as 'Remarks' from tbl_items, tbl_stockcard 
                                        left join tbl_ris on tbl_ris.ris_no = tbl_stockcard.ris
                                        where tbl_stockcard.ris = @RIS and tbl_stockcard.stock_no = tbl_items.stock_no group by tbl_stockcard.stock_no union
                                        select tbl_property.property_no,  concat(tbl_property.ppe, ', ', tbl_property.desc), tbl_property.unit, 
                                        tbl_property.qty, '' from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no
                                        where tbl_property.stock_no = '' and tbl_transfer.ris_no = @RIS and tbl_property.is_deleted = 0"
            Dim cnn As MySqlConnection = New MySqlConnection(StrConnection)
            pagingAdapter = New MySqlDataAdapter(StockQuery, cnn)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@RIS", RIS)
            pagingDS = New DataSet()
            ' A newly chosen RIS always opens on its first page of lines.
            scrollVal = 0
            cnn.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "RIS_Details")
            cnn.Close()
            dgRISDetails.DataSource = pagingDS
            dgRISDetails.DataMember = "RIS_Details"
            btnDetailsPrev.Enabled = False
            If dgRISDetails.RowCount < 20 Then
                btnDetailsNext.Enabled = False
            Else
                btnDetailsNext.Enabled = True
            End If
        ElseIf e.ColumnIndex = 1 Then
            Timer1.Start()
            Dim RIS As String = DGSummary.CurrentRow.Cells(2).Value.ToString
            Dim ISTransfered As DataTable = LocalConnect("Select * from tbl_transfer where ris_no = '" & MySqlHelper.EscapeString(RIS) & "' and to_officer <> ''")
            If ISTransfered.Rows.Count > 0 Then
                MsgBox("Item/s under this RIS no. already transfered to other employee. Please contact system administrator for assistance. This RIS details cannot be deleted", vbExclamation, "Information")
            Else
                ' Loads this RIS's lines into dgRISDetails, as a click on its number does; the
                ' delete below returns the stock of the rows loaded there.
                DGSummary_CellContentClick(sender, New DataGridViewCellEventArgs(2, e.RowIndex))
                ' The lines past its first page of 20 are loaded too, so every line returns its stock.
                pagingAdapter.Fill(pagingDS, 20, 0, "RIS_Details")
                ' Supply officers and clients must pass frmAuthorization as an Administrator or
                ' Supervisor first; any other role only confirms.
                If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
                    ' The authorization fields are cleared so a role left from an earlier sign-in
                    ' cannot pass the check below.
                    frmAuthorization.txtUsername.Text = ""
                    frmAuthorization.txtPass.Text = ""
                    frmAuthorization.lblRole.Text = ""
                    frmAuthorization.ShowDialog()
                    If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                        If MsgBox("Are you sure you want to delete this RIS Details?. This might cause inconsistent data and error in other record especially if the items under this RIS is already used or transferred to other employee. Continue?", vbExclamation + vbYesNo, "Warning.") = vbNo Then
                            MsgBox("Operation aborted. No records were deleted", vbInformation, "Information")
                            Exit Sub
                        End If
                        ' The lines passed to DeleteIssuance are this RIS's rows loaded above in
                        ' dgRISDetails, with the stock no. taken from column 0 and the quantity
                        ' from column 3.
                        For x As Integer = 0 To dgRISDetails.RowCount - 1
                            Dim Delete As Object = dgRISDetails.Rows(x).Cells(0).Value
                            Dim CardNoQuantity As Integer = dgRISDetails.Rows(x).Cells(3).Value
                            Dim CardNoTransaction As String = dgRISDetails.Rows(x).Cells(4).Value
                            Dim StockNo As String = dgRISDetails.Text.Trim
                            Dim RowCount As Integer = Val(dgRISDetails.Rows.Count - 1)
                            ' The Date Received text of the clicked summary row, column 3, is
                            ' parsed and passed to DeleteIssuance in yyyy-MM-dd HH:mm:ss form with
                            ' each line.
                            Dim RecevedBy As DateTime = DateTime.Parse(DGSummary.Rows(e.RowIndex).Cells(3).Value.ToString)
                            Issuance.DeleteIssuance(Delete, CardNoQuantity.ToString, RecevedBy.ToString("yyyy-MM-dd HH:mm:ss"), RIS)
                        Next
                        ' The RIS header row is removed only after every line has been passed to
                        ' DeleteIssuance, followed by its PAR and ICS records.
                        EditDatabase("Delete from tbl_ris where ris_no = '" & MySqlHelper.EscapeString(RIS) & "'")
                        Issuance.DeleteRISPARICS(RIS)
                        MsgBox("RIS details successfully deleted.", vbInformation, "Delete Successful")


                    Else
                        MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")
                        Exit Sub
                    End If
                Else
                    If MsgBox("Are you sure you want to delete this RIS Details?. This might cause inconsistent data and error in other record especially if the items under this RIS is already used or transferred to other employee. Continue?", vbExclamation + vbYesNo, "Warning.") = vbNo Then
                        MsgBox("Operation aborted. No records were deleted", vbInformation, "Information")
                        Exit Sub
                    End If

                    ' Same deletion as the authorized branch: each details row gives
                    ' DeleteIssuance its stock number from column 0 and its quantity from column
                    ' 3.
                    For x As Integer = 0 To dgRISDetails.RowCount - 1
                        Dim Delete As Object = dgRISDetails.Rows(x).Cells(0).Value
                        Dim CardNoQuantity As Integer = dgRISDetails.Rows(x).Cells(3).Value
                        Dim CardNoTransaction As String = dgRISDetails.Rows(x).Cells(4).Value
                        Dim StockNo As String = dgRISDetails.Text.Trim
                        Dim RowCount As Integer = Val(dgRISDetails.Rows.Count - 1)
                        Dim RecevedBy As DateTime = DateTime.Parse(DGSummary.Rows(e.RowIndex).Cells(3).Value.ToString)
                        Issuance.DeleteIssuance(Delete, CardNoQuantity.ToString, RecevedBy.ToString("yyyy-MM-dd HH:mm:ss"), RIS)
                    Next
                    EditDatabase("Delete from tbl_ris where ris_no = '" & MySqlHelper.EscapeString(RIS) & "'")
                    Issuance.DeleteRISPARICS(RIS)
                    MsgBox("RIS details successfully deleted.", vbInformation, "Delete Successful")
                End If

                ' This reloads the unfiltered list from its first page. The date and text filters
                ' are not reapplied.
                Dim Query1 As String = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                Left Join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null
                                                group by tbl_stockcard.ris"
                Dim cnn1 As MySqlConnection = New MySqlConnection(StrConnection)
                listAdapter = New MySqlDataAdapter(Query1, cnn1)
                listDS = New DataSet()
                listScrollVal = 0
                cnn1.Open()
                listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
                cnn1.Close()
                ' Unbinding first makes the grid rebind to the new data set rather than keep the
                ' old one.
                DGSummary.DataSource = Nothing
                DGSummary.DataSource = listDS
                DGSummary.DataMember = "RIS_Summary"
                btnListPrev.Enabled = False
                If DGSummary.RowCount < 20 Then
                    btnListNext.Enabled = False
                Else
                    btnListNext.Enabled = True
                End If
                ' The details grid is emptied because the RIS it showed no longer exists.
                dgRISDetails.DataSource = Nothing
                dgRISDetails.DataMember = Nothing
                dgRISDetails.Refresh()
                Timer1.Start()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steps back one page. Fill opens and closes the adapter's connection itself because it is
    ''' closed, so no Open is needed. For example, from offset 20 it refills rows 1 to 20 and then
    ''' disables Prev.
    ''' </summary>
    Private Sub btnListPrev_Click(sender As Object, e As EventArgs) Handles btnListPrev.Click
        btnListNext.Enabled = True
        listScrollVal -= 20
        listDS.Clear()
        listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
        If listScrollVal <= 0 Then
            btnListPrev.Enabled = False
            listScrollVal = 0
        End If
        For x As Integer = 0 To DGSummary.Rows.Count - 1
            DGSummary.Rows(x).Cells(0).Value = "Edit"
            DGSummary.Rows(x).Cells(1).Value = "Delete"
        Next
    End Sub

    ''' <summary>
    ''' Steps forward one page. With 45 matching RIS, offset 20 shows rows 21 to 40 and keeps Next
    ''' enabled; offset 40 shows rows 41 to 45, and the 5 rows disable Next.
    ''' </summary>
    Private Sub btnListNext_Click(sender As Object, e As EventArgs) Handles btnListNext.Click
        btnListPrev.Enabled = True
        listScrollVal += 20
        If DGSummary.RowCount < 1 Then
            btnListNext.Enabled = False
        Else
            listDS.Clear()
            listAdapter.Fill(listDS, listScrollVal, 20, "RIS_Summary")
            If DGSummary.Rows.Count = 0 Or DGSummary.RowCount < 20 Then
                btnListNext.Enabled = False
            End If
            ' A refill rebuilds the rows, so the Edit and Delete captions are written again.
            For x As Integer = 0 To DGSummary.Rows.Count - 1
                DGSummary.Rows(x).Cells(0).Value = "Edit"
                DGSummary.Rows(x).Cells(1).Value = "Delete"
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same paging as the list, but on the RIS_Details table with its own offset.
    ''' </summary>
    Private Sub btnDetailsNext_Click(sender As Object, e As EventArgs) Handles btnDetailsNext.Click
        btnDetailsPrev.Enabled = True
        scrollVal += 20
        If dgRISDetails.RowCount < 1 Then
            btnDetailsNext.Enabled = False
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "RIS_Details")
            If dgRISDetails.Rows.Count = 0 Then
                btnDetailsNext.Enabled = False
            End If
            If dgRISDetails.RowCount < 20 Then
                btnDetailsNext.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Here the offset is clamped to 0 before the Fill, so a step back never asks for a negative
    ''' start row.
    ''' </summary>
    Private Sub btnDetailsPrev_Click(sender As Object, e As EventArgs) Handles btnDetailsPrev.Click
        btnDetailsNext.Enabled = True
        scrollVal -= 20
        If scrollVal <= 0 Then
            scrollVal = 0
            btnDetailsPrev.Enabled = False
        End If
        If dgRISDetails.RowCount < 1 Then
            btnDetailsPrev.Enabled = False
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "RIS_Details")
            If dgRISDetails.Rows.Count = 0 Then
                btnDetailsPrev.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the SummaryRIS.xltx template in the user's Documents folder with the summary rows
    ''' currently loaded, that is the page on screen, up to 20 rows.
    ''' </summary>
    Private Sub btnExportSummary_Click(sender As Object, e As EventArgs) Handles btnExportSummary.Click
        Dim xlApp As Object
        Dim xlWB As Object
        Dim xlWS As Object
        Dim row, col As Integer
        Dim x As Integer = 8
        ' Path.Combine with a single element returns it unchanged, so this is the reports folder
        ' under Documents.
        Dim File As String = Path.Combine(New String() {My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports"})

        ' Excel is late-bound through COM, so the cells and workbook members below are resolved at
        ' run time.
        xlApp = CreateObject("Excel.Application")
        Try
        xlWB = xlApp.Workbooks.Open(File & "\SummaryRIS.xltx")
        xlWS = xlWB.WorkSheets(1)
        With xlWS

            ' Row 7 holds the range text; data rows start at row 9 because x is raised from 8
            ' before each write.
            .cells(7, 1) = "As of " + DTFrom.Value.ToString() + " - " + DTTo.Value.ToString()


            For row = 0 To DGSummary.RowCount - 1

                x = x + 1

                .cells(x, 1) = DGSummary.Rows(row).Cells(2).Value
                ' Grid column 2 (the RIS number) goes to sheet column 1, and grid columns 3 and
                ' after go one column to the left of their index. With RIS, date, office and type
                ' in grid columns 2 to 5, they land in sheet columns 1 to 4.
                For col = 3 To DGSummary.Columns.Count - 1

                    .cells(x, col - 1) = DGSummary.Rows(row).Cells(col).Value
                Next


            Next

        End With
        Catch
            ' On any failure Excel is closed and the error is passed on; on success the filled
            ' workbook is left open and shown.
            xlApp.Quit()
            Throw
        End Try
        xlApp.Visible = True


    End Sub

    ''' <summary>
    ''' Timer1 runs once per Start, since the tick stops it. Handlers start it after the grid
    ''' changes so the captions and column widths are redone once the grid has settled.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If DGSummary.Rows.Count > 0 Then
            For x As Integer = 0 To DGSummary.Rows.Count - 1
                DGSummary.Rows(x).Cells(0).Value = "Edit"
                DGSummary.Rows(x).Cells(1).Value = "Delete"
            Next
        End If
        ' Mono's grid does not size its columns again when their values change.
        DGSummary.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Timer1.Stop()
    End Sub

    ''' <summary>
    ''' After a header click the timer rewrites the Edit and Delete captions and column widths.
    ''' </summary>
    Private Sub DGSummary_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGSummary.ColumnHeaderMouseClick
        Timer1.Start()
    End Sub
    ''' <summary>
    ''' Reloads the lines of the RIS named in the group box caption, returning the details grid to
    ''' its first page.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        Timer1.Start()
        Dim RIS As String = GroupBox2.Text
        Dim Details As DataTable = Issuance.DisplayDTRIS(RIS)

        dgRISDetails.DataSource = Nothing
        dgRISDetails.DataMember = ""
        Dim StockQuery As String = "Select tbl_stockcard.stock_no As 'Stock/ Property No.', concat(tbl_items.items, ', ', tbl_items.description) as 'Item Description'
                                        , tbl_items.unit as 'Unit', tbl_stockcard.qty as 'QTY', tbl_stockcard.remarks as 'Remarks' from tbl_items, tbl_stockcard 
                                        left join tbl_ris on tbl_ris.ris_no = tbl_stockcard.ris
                                        where tbl_stockcard.ris = @RIS and tbl_stockcard.stock_no = tbl_items.stock_no group by tbl_stockcard.stock_no union
                                        select tbl_property.property_no,  concat(tbl_property.ppe, ', ', tbl_property.desc), tbl_property.unit, 
                                        tbl_property.qty, '' from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no
                                        where tbl_property.stock_no = '' and tbl_transfer.ris_no = @RIS and tbl_property.is_deleted = 0"
        Dim cnn As MySqlConnection = New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(StockQuery, cnn)
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@RIS", RIS)
        pagingDS = New DataSet()
        scrollVal = 0
        cnn.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "RIS_Details")
        cnn.Close()
        dgRISDetails.DataSource = pagingDS
        dgRISDetails.DataMember = "RIS_Details"
        btnDetailsPrev.Enabled = False
        If dgRISDetails.RowCount < 20 Then
            btnDetailsNext.Enabled = False
        Else
            btnDetailsNext.Enabled = True
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

    End Sub
End Class
