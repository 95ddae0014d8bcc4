' Shows a paged list of each PAR or ICS number with its officer, date and fund, and lets the user
' search it by officer or number. The list is built from the transfer rows holding each property's
' latest transfer. Clicking a number in the list loads its items into a second paged grid and
' fills the labels, which the export step then writes into an Excel template. Each grid keeps its
' own adapter, dataset and start record in the form's fields, so its Next and Previous buttons
' refetch the query last given to it. After the list is bound, Timer1 writes the Edit and Delete
' captions into its two leading columns on its next tick.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Math
Imports MySql.Data.MySqlClient


Public Class frmSummaryPAR
    Dim Reports As New clsReports
    Dim PropertyPAR As New clsProperty
    ''' <summary>
    ''' Start record of the page shown in DGSummary; it moves in steps of 20 and is reset to 0 by
    ''' each new details query.
    ''' </summary>
    Dim scrollVal As Integer
    ''' <summary>
    ''' Keeps the last details query and its connection so the paging buttons can refill pagingDS
    ''' without building the query again.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    Dim pagingDS As DataSet
    Dim listAdapter As MySqlDataAdapter
    Dim listDS As DataSet
    ''' <summary>
    ''' Start record of the page shown in DGList, kept the same way as scrollVal but for listAdapter
    ''' and listDS.
    ''' </summary>
    Dim listScrollVal As Integer

    Private Sub CBName_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' EscapeString backslash-escapes quotes so the typed text stays inside the LIKE literals;
        ' an empty box gives '%%', which matches any non-null officer or number.
        Dim SearchText As String = MySqlHelper.EscapeString(txtSearch.Text.Trim)
        Dim dt As DataTable = LocalConnect("Select distinct TT.from_officer as 'Name', TT.par_no as 'PAR/ICS Number', tt.date as 'Date' from tbl_transfer TT 
                                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = groupedTT.MaxDate where TT.from_officer like '%" & SearchText & "%' or TT.par_no like '%" & SearchText & "%'")
        ' The derived table gives each property number its latest transfer date, and the join
        ' keeps only transfer rows on that date; DISTINCT then folds the many properties of one
        ' PAR into one line. A property moved first under one number and later under another
        ' appears only under the later one.
        Dim stmtquery As String = "Select distinct TT.from_officer as 'Name', TT.par_no as 'PAR/ICS Number', tt.date as 'Date', tt.fund_cluster as Fund from tbl_transfer TT 
                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                   and TT.date = groupedTT.MaxDate where TT.from_officer like '%" & SearchText & "%' or TT.par_no like '%" & SearchText & "%'"
        SelectQueryDGList(stmtquery)
        DGList.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' The captions are written on the next tick, once the new binding has created the rows.
        Timer1.Start()


    End Sub

    Private Sub frmSummaryPAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnExport, "Export form to Excel File.")
        ToolTip1.SetToolTip(Button1, "Search record.")
        ToolTip1.SetToolTip(btnNext2, "View next page.")
        ToolTip1.SetToolTip(btnPrev2, "View previous page.")
        PropertyPAR.ListPARName()
        Dim dt As DataTable = LocalConnect("Select distinct TT.from_officer as 'Name', TT.par_no as 'PAR/ICS Number', tt.date as 'Date', tt.fund_cluster as Fund
                                                   from tbl_transfer TT inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = groupedTT.MaxDate")
        Dim stmtquery As String = "Select distinct TT.from_officer as 'Name', TT.par_no as 'PAR/ICS Number', tt.date as 'Date' , tt.fund_cluster as Fund from tbl_transfer TT 
                                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = groupedTT.MaxDate"
        SelectQueryDGList(stmtquery)
        Timer1.Start()
        ' Hides the two caption columns, which sit before the query's columns, so Name is at index
        ' 2, PAR/ICS Number at 3, Date at 4 and Fund at 5, as the click handler expects.
        DGList.Columns(0).Visible = False
        DGList.Columns(1).Visible = False


    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click

        Dim FormType As String = lblPARICS.Text
        ' Template rows before the first item; Count is raised before each write, so item 0 lands
        ' on sheet row 8 and item 19 on row 27.
        Dim Count As Integer = 7
        Dim Folder As String = "C:\Users\Public\Documents\DORDEFEN-SupplySystemReports"
        ' Templates are read from the Documents subfolder when it exists, else from the shared
        ' Public Documents folder, and ICS.xltx or PAR.xltx must be present there.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports") Then
            Folder = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports")
        Else
            Folder = IO.Path.Combine("C:\Users\Public\Documents\DORDEFEN-SupplySystemReports")
        End If

        Dim excelApp As New Excel.Application
        ' On any failure the Excel process is closed and the error passed on; on success Excel is
        ' left running with the filled workbook for the user.
        Try
        Dim excelWorkBook As Microsoft.Office.Interop.Excel.Workbook
        ' The label holds the number last clicked in the list, so a number containing ICS picks
        ' the ICS template and any other the PAR one.
        If FormType.Contains("ICS") Then
            excelWorkBook = excelApp.Workbooks.Open(Folder & "\ICS.xltx")
        Else
            excelWorkBook = excelApp.Workbooks.Open(Folder & "\PAR.xltx")
        End If
        Dim excelWorkSheet As Excel.Worksheet = excelWorkBook.Sheets(1)
        Dim DGRow As Integer = DGSummary.RowCount
        Dim PAR_ICSNo As String = lblPARICS.Text
        Dim PARName As String = lblName.Text
        ' Number and name are written before any rows are inserted, so an insertion below row 27
        ' pushes them down along with the rest of the footer.
        excelWorkSheet.Cells(36, 8) = PAR_ICSNo
        excelWorkSheet.Cells(31, 1) = PARName
        For i As Integer = 0 To DGRow - 1
            Count = Count + 1
            ' At the 21st item, a row for each item past 20 and one more are inserted once below
            ' sheet row 27, taking the format of the row below, and "---Nothing Follows---" goes
            ' in column D of the last of them, under the last item.
            If i = 20 Then
                ' With 25 items, DeleteRows is 5 and six rows are inserted at 28 to 33; items 21
                ' to 25 fill rows 28 to 32 and the marker lands in D33.
                Dim DeleteRows As Integer = DGRow - 20
                Dim DeleteRowsCount As Integer
                DeleteRowsCount = DeleteRows + 1
                Dim y As Integer = 27
                For loopCtr As Integer = 1 To DeleteRowsCount
                    Dim rangeAddress As String
                    y = y + 1
                    rangeAddress = "A" & y.ToString
                    excelWorkSheet.Range(rangeAddress).EntireRow.Insert(Excel.XlInsertShiftDirection.xlShiftDown, Excel.XlInsertFormatOrigin.xlFormatFromRightOrBelow)
                    If loopCtr = DeleteRowsCount Then
                        excelWorkSheet.Cells(y, 4) = "---Nothing Follows---"
                    End If

                Next
            End If
            excelWorkSheet.Cells(Count, 1) = DGSummary.Rows(i).Cells(1).Value
            Dim count2 As Integer = DGSummary.Columns.Count
            For c As Integer = 1 To count2
                If c = 4 Then
                    excelWorkSheet.Cells(Count, c + 2) = DGSummary.Rows(i).Cells(c - 1).Value

                ElseIf c >= 5 Then
                    excelWorkSheet.Cells(Count, c + 3) = DGSummary.Rows(i).Cells(c - 1).Value
                Else
                    excelWorkSheet.Cells(Count, c) = DGSummary.Rows(i).Cells(c - 1).Value
                End If

            Next
        Next
        Catch
            excelApp.Quit()
            Throw
        End Try
        ' Excel is shown only after every row is written; the workbook is left open for the user
        ' to save.
        excelApp.Visible = True

    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Runs once per start: every row of the current page gets the captions, then the timer
        ' stops until the next bind or header click.
        Dim RowDGList As Integer = DGList.Rows.Count - 1
        For i = 0 To RowDGList
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next
        ' Mono's grid does not size its columns again when their values change.
        DGList.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        Timer1.Stop()
    End Sub

    Private Sub DGList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGList.CellContentClick
        If e.ColumnIndex = 0 Then

        ElseIf e.ColumnIndex = 1 Then

        End If
    End Sub

    ''' <summary>
    ''' The list pages through listAdapter from listScrollVal, and the details grid through
    ''' pagingAdapter from scrollVal, so each grid's buttons refill its own query. Each new query
    ''' starts at the first page.
    ''' </summary>
    Public Sub SelectQueryDGList(ByVal StrCommand As String)
        Dim connection As New MySqlConnection(StrConnection)
        listAdapter = New MySqlDataAdapter(StrCommand, connection)
        listDS = New DataSet
        ' A new query restarts paging at record 0 and leaves Previous disabled.
        listScrollVal = 0
        connection.Open()
        ' This is a page of at most 20 rows starting at record listScrollVal, and the page size 20 is
        ' repeated in every paging handler.
        listAdapter.Fill(listDS, listScrollVal, 20, "PAR_Summary")
        ' The adapter keeps this closed connection, and later pages rely on Fill opening and
        ' closing it by itself.
        connection.Close()
        ' Clearing DataSource first makes the grid drop the old binding before the new dataset is
        ' attached.
        DGList.DataSource = Nothing
        DGList.DataSource = listDS
        DGList.DataMember = "PAR_Summary"
        btnPrev2.Enabled = False

        ' A short first page means no more records, so Next starts disabled; a page of exactly 20
        ' leaves it on even when nothing follows.
        If DGList.RowCount < 20 Then
            btnNext2.Enabled = False
        Else
            btnNext2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same paging setup as SelectQueryDGList, but for DGSummary with pagingAdapter, scrollVal,
    ''' btnNext and btnPrev and the table name PAR_Details.
    ''' </summary>
    Public Sub SelectQueryDGSummary(ByVal StrCommand As String)
        Dim connection As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(StrCommand, connection)
        pagingDS = New DataSet
        scrollVal = 0
        connection.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PAR_Details")
        connection.Close()
        DGSummary.DataSource = pagingDS
        DGSummary.DataMember = "PAR_Details"
        btnPrev.Enabled = False

        If DGSummary.RowCount < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If

    End Sub

    Private Sub DGList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGList.CellMouseClick
        ' Header clicks arrive with row index -1 and are left to the header handler.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then

        ElseIf e.ColumnIndex = 1 Then

        ElseIf e.ColumnIndex = 3 Then
            ' Only a click on the PAR/ICS Number column loads details; the name comes from the
            ' column to its left and the fund from two columns to its right.
            Dim PAR_ICS As String = DGList.Item(e.ColumnIndex, e.RowIndex).Value.ToString
            Dim NameFromClick As String = DGList.Item(e.ColumnIndex - 1, e.RowIndex).Value.ToString
            Dim Fund As String = DGList.Item(e.ColumnIndex + 2, e.RowIndex).Value.ToString
            ' Lists items transferred under that number whose property row has no RLSDDP_no and
            ' whose transfer has no to_officer; Unit Price is amount divided by qty, so a total of
            ' 1500 over 3 units gives 500.
            Dim stmtquery As String = "Select tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , concat(tbl_property.ppe,', ', tbl_property.desc,', ', tbl_property.add_desc) as 'Description', 
                                        tbl_transfer.property_no as 'Property Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.amount as 'Total Price', tbl_property.life_span as 'Est. Useful Life' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.par_no = '" & MySqlHelper.EscapeString(PAR_ICS) & "' and 
                                        tbl_property.RLSDDP_no is null and tbl_transfer.to_officer is null"
            SelectQueryDGSummary(stmtquery)
            lblName.Text = NameFromClick
            lblPARICS.Text = PAR_ICS
            lblFund.Text = Fund
        End If
    End Sub

    Private Sub DGList_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGList.ColumnHeaderMouseClick

        ' Restarted so the captions are written again after the grid re-sorts.
        Timer1.Start()

    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        btnPrev.Enabled = True
        ' The next start record is computed first, and the current page's row count decides
        ' whether another page can exist.
        scrollVal = scrollVal + 20
        If DGSummary.RowCount < 20 Then
            btnNext.Enabled = False
        Else
            ' Clear keeps the bound table, so the grid shows the refilled page without rebinding;
            ' Fill reruns the query and skips the first scrollVal records.
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "PAR_Details")
            ' With 45 rows, pages start at 0, 20 and 40; the third holds 5 rows, so Next turns off
            ' there.
            If DGSummary.Rows.Count = 0 Or DGSummary.RowCount < 20 Then
                btnNext.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        btnNext.Enabled = True
        ' Going back from 20 refills records 0 to 19 and disables Previous; the clamp holds
        ' scrollVal at 0 on the first page.
        scrollVal = scrollVal - 20
        pagingDS.Clear()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "PAR_Details")
        If scrollVal > 0 Then

        Else
            btnPrev.Enabled = False
            scrollVal = 0
        End If
    End Sub

    Private Sub btnNext2_Click(sender As Object, e As EventArgs) Handles btnNext2.Click
        btnPrev2.Enabled = True
        ' Same paging steps as btnNext_Click, applied to the list's adapter, dataset and start
        ' record.
        listScrollVal = listScrollVal + 20
        If DGList.RowCount < 20 Then
            btnNext2.Enabled = False
        Else
            listDS.Clear()
            listAdapter.Fill(listDS, listScrollVal, 20, "PAR_Summary")
            If DGList.Rows.Count = 0 Or DGList.RowCount < 20 Then
                btnNext2.Enabled = False
            End If
            ' Refilling leaves the new rows without captions and Timer1 is not restarted here, so
            ' they are written directly.
            Dim RowDGList As Integer = DGList.Rows.Count - 1
            For i = 0 To RowDGList
                DGList.Rows(i).Cells(0).Value = "Edit"
                DGList.Rows(i).Cells(1).Value = "Delete"
            Next
        End If
    End Sub

    Private Sub btnExportSummary_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnListReport.Click

    End Sub

    Private Sub btnPrev2_Click(sender As Object, e As EventArgs) Handles btnPrev2.Click
        btnNext2.Enabled = True
        ' Same paging steps as btnPrev_Click, applied to the list.
        listScrollVal = listScrollVal - 20
        listDS.Clear()
        listAdapter.Fill(listDS, listScrollVal, 20, "PAR_Summary")
        If listScrollVal > 0 Then

        Else
            btnPrev2.Enabled = False
            listScrollVal = 0
        End If
        ' Same caption refill as in btnNext2_Click, after the previous page is loaded.
        Dim RowDGList As Integer = DGList.Rows.Count - 1
        For i = 0 To RowDGList
            DGList.Rows(i).Cells(0).Value = "Edit"
            DGList.Rows(i).Cells(1).Value = "Delete"
        Next
    End Sub
End Class
