' Shows which officers hold property and what each one is accountable for, and exports that list
' to an Excel template. At load or on a search, the officer grid is filled with the distinct
' from_officer of each property's latest transfer. Clicking a name loads that officer's open items
' into the summary grid. Each grid pages 20 rows at a time through its own adapter, dataset and
' offset fields, which the Next and Previous buttons reuse. So a page button only works after the
' query that built its adapter has run, and Export writes only the page currently shown.
Imports MySql.Data.MySqlClient
Imports System.IO
Public Class frmAccountability
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Dim PropertyCard As New clsProperty
    Dim PropertyType As New clsPropertyType
    ''' <summary>
    ''' pagingAdapter, pagingDS and scrollVal hold the items query of the officer last clicked; the
    ''' cell click handlers rebuild them, and btnNext and btnPrev page through them.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    Dim pagingDS As DataSet
    Dim scrollVal As Integer
    ''' <summary>
    ''' listAdapter, listDS and listScrollVal hold the officer list query, built at load or by a
    ''' search and paged by btnNext2 and btnPrev2.
    ''' </summary>
    Dim listAdapter As MySqlDataAdapter
    Dim listDS As DataSet
    Dim listScrollVal As Integer
    Dim Stock As New clsStock
    Dim Issuance As New clsIssuance

    Private Sub frmAccountability_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DGList.Rows.Clear()

        ' The inner select finds each property's latest transfer date, so only officers named on a
        ' latest transfer are listed. DISTINCT keeps one row per officer however many properties
        ' they hold, and rows that tie on the latest date all join.
        Dim SQL = "Select distinct TT.from_officer as 'Employee''s Name' from tbl_transfer TT 
                                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = GroupedTT.MaxDate"
        Dim SQLConnection As New MySqlConnection(StrConnection)

        listAdapter = New MySqlDataAdapter(SQL, SQLConnection)
        listDS = New DataSet()
        SQLConnection.Open()
        ' Fill keeps at most 20 rows, starting at record listScrollVal. For example, 40
        ' shows records 41 to 60. The query still runs in full, and the earlier rows are read and
        ' skipped.
        listAdapter.Fill(listDS, listScrollVal, 20, "EMP_list")
        SQLConnection.Close()

        DGList.DataSource = listDS
        DGList.DataMember = "EMP_list"

        btnPrev2.Enabled = False
        ' A full page of 20 may have more after it, while fewer means this is the last page. With
        ' exactly 20 officers, Next stays on and the next page comes back empty.
        If DGList.RowCount < 20 Then
            btnNext2.Enabled = False
        Else
            btnNext2.Enabled = True
        End If
    End Sub

    ''' <summary>Mono's grid applies AutoSizeColumnsMode only to the rows it has when the columns
    ''' are made, so the columns are sized again to the rows that binding adds.</summary>
    Private Sub Grids_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGSummary.DataBindingComplete, DGList.DataBindingComplete
        CType(sender, DataGridView).AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    Private Sub DGList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGList.CellContentClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        Dim Name As String
        ' The clicked cell's text is taken as the officer name; the list query returns only the
        ' name column.
        Name = DGList.Item(e.ColumnIndex, e.RowIndex).Value.ToString
        DGSummary.DataSource = Nothing
        lblName.Text = ""
        lblName.Text = Name

        Dim treemodel As String

        ' Items are the officer's transfers not passed on yet (to_officer null) whose property has
        ' no RLSDDP_no and is not deleted. Since those tests sit in WHERE, a transfer with no
        ' matching property row is dropped too, because is_deleted = 0 is not true for a null.
        ' Unit Price divides amount by qty; for example, 15000 / 3 gives 5000, and MySQL gives
        ' null when qty is 0.
        treemodel = "Select tbl_property.fund_cluster as 'Fund Cluster', tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , concat(tbl_property.ppe,', ', tbl_property.desc) as 'Description', 
                                        tbl_transfer.property_no as 'Property Number', tbl_transfer.par_no as 'PAR Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.add_desc as 'Serial Number', tbl_property.life_span as 'Est. Useful Life', 
                                        tbl_transfer.office as 'Office', tbl_transfer.remarks as 'Remarks' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.from_officer = @officer and 
                                        tbl_property.RLSDDP_no is null and tbl_transfer.to_officer is null and tbl_property.is_deleted = 0"

        Dim SQLConnectionTMvar As New MySqlConnection(StrConnection)

        ' The items have their own adapter and dataset, so the officer list keeps its page.
        Me.pagingAdapter = New MySqlDataAdapter(treemodel, SQLConnectionTMvar)
        Me.pagingAdapter.SelectCommand.Parameters.AddWithValue("@officer", Name)
        ' A newly chosen officer always starts on the first page.
        scrollVal = 0
        Me.pagingDS = New DataSet()
        SQLConnectionTMvar.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "item_list")
        SQLConnectionTMvar.Close()

        DGSummary.DataSource = pagingDS
        DGSummary.DataMember = "item_list"

        btnPrev.Enabled = False
        If DGSummary.RowCount < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If
    End Sub


    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim RowNum As Integer = DGSummary.Rows.Count
        ' With one argument Path.Combine returns it unchanged, so the folder is Documents joined
        ' by a forward slash; the template name is added below with a backslash.
        Dim reportPath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")

        Dim app
        Dim wBook
        Dim wSheet

        Dim i As Integer
        Dim c As Integer
        ' The first record lands on row 9, because crCell is raised before each write.
        Dim crCell As Integer = 8 'where the records start

        ' Late-bound COM automation resolved at run time, so Excel must be installed. This call is
        ' outside the Try, so a failure here never reaches app.Quit.
        app = CreateObject("Excel.Application") 'CREATE EXCEL APPLICATION
        Try
        wBook = app.workbooks.open(reportPath & "\Summary of Accountability.xltx") 'OPEN EXCEL TEMPLATE
        wSheet = wBook.worksheets(1) 'SELECT SHEET
        With wSheet
            .cells(3, 4) = "MR/MS/MRS. " & lblName.Text

            For i = 0 To DGSummary.RowCount - 1
                crCell = crCell + 1
                ' Column 1 is written here and again when c = 1, with the same grid value.
                .cells(crCell, 1) = DGSummary.Rows(i).Cells(0).Value
                ' Grid columns 0 to 8 go to sheet columns 1 to 9, and from c = 10 on they shift
                ' one to the right. So Office (grid index 9) lands in column 11 and Remarks in
                ' column 12, and sheet column 10 keeps whatever the template holds.
                For c = 1 To DGSummary.Columns.Count
                    If c >= 10 Then
                        .cells(crCell, c + 1) = DGSummary.Rows(i).Cells(c - 1).Value
                    Else
                        .cells(crCell, c) = DGSummary.Rows(i).Cells(c - 1).Value
                    End If
                Next
            Next
        End With
        Catch
            ' On any error Excel is closed so no hidden instance keeps running, and the error is
            ' passed on to the caller.
            app.Quit()
            Throw
        End Try
        ' On success Excel is shown with the filled, unsaved workbook, and closing it is left to
        ' the user.
        app.visible = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing DataMember unbinds the grid before listDS is replaced.
        DGList.DataMember = ""
        Dim SQL = "Select distinct TT.from_officer as 'Employee''s Name' from tbl_transfer TT 
                                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = groupedTT.MaxDate where TT.from_officer like @search"

        Dim SQLConnection As New MySqlConnection(StrConnection)

        listAdapter = New MySqlDataAdapter(SQL, SQLConnection)
        ' The term matches anywhere in the name, and any % or _ typed into the box also acts as a
        ' wildcard.
        listAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & txtSearch.Text.Trim() & "%")
        listDS = New DataSet()
        SQLConnection.Open()
        ' Every new search restarts at the first page.
        listScrollVal = 0
        listAdapter.Fill(listDS, listScrollVal, 20, "EMP_list")
        SQLConnection.Close()

        DGList.DataSource = listDS
        DGList.DataMember = "EMP_list"

        btnPrev2.Enabled = False
        If DGList.RowCount < 20 Then
            btnNext2.Enabled = False
        Else
            btnNext2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Does the same load as DGList_CellContentClick, for a click anywhere in a cell and not only
    ''' on its content. A click on content raises both events, so the items query runs twice.
    ''' </summary>
    Private Sub DGList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGList.CellMouseClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Exit Sub
        End If
        Dim Name As String
        Name = DGList.Item(e.ColumnIndex, e.RowIndex).Value.ToString
        DGSummary.DataSource = Nothing
        lblName.Text = ""
        lblName.Text = Name

        Dim treemodel As String

        treemodel = "Select tbl_property.fund_cluster as 'Fund Cluster', tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , concat(tbl_property.ppe,', ', tbl_property.desc) as 'Description', 
                                        tbl_transfer.property_no as 'Property Number', tbl_transfer.par_no as 'PAR Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.add_desc as 'Serial Number', tbl_property.life_span as 'Est. Useful Life', 
                                        tbl_transfer.office as 'Office', tbl_transfer.remarks as 'Remarks' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.from_officer = @officer and 
                                        tbl_property.RLSDDP_no is null and tbl_transfer.to_officer is null and tbl_property.is_deleted = 0"

        Dim SQLConnectionTMvar As New MySqlConnection(StrConnection)

        Me.pagingAdapter = New MySqlDataAdapter(treemodel, SQLConnectionTMvar)
        Me.pagingAdapter.SelectCommand.Parameters.AddWithValue("@officer", Name)
        scrollVal = 0
        Me.pagingDS = New DataSet()
        SQLConnectionTMvar.Open()
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "item_list")
        SQLConnectionTMvar.Close()

        DGSummary.DataSource = pagingDS
        DGSummary.DataMember = "item_list"

        btnPrev.Enabled = False
        If DGSummary.RowCount < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If
    End Sub

    Private Sub btnPrev2_Click(sender As Object, e As EventArgs) Handles btnPrev2.Click
        btnNext2.Enabled = True
        ' Offsets move in steps of 20, so going back from 20 reaches 0, and going back from 0 is
        ' clamped and reloads the first page.
        listScrollVal = listScrollVal - 20
        If listScrollVal < 0 Then
            listScrollVal = 0
        End If
        ' The check uses the rows shown before refilling; an empty grid leaves nothing to page, so
        ' Prev is turned off.
        If DGList.RowCount < 1 Then
            btnPrev2.Enabled = False
        Else
            ' Clear and then Fill on the same adapter reruns the last query, search term included;
            ' Fill opens and closes the closed connection itself.
            listDS.Clear()
            listAdapter.Fill(listDS, listScrollVal, 20, "EMP_list")

            If DGList.Rows.Count = 0 Then
                btnPrev2.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnNext2_Click(sender As Object, e As EventArgs) Handles btnNext2.Click
        btnPrev2.Enabled = True
        ' The offset is advanced before the empty check, so it stays advanced even when nothing is
        ' fetched.
        listScrollVal = listScrollVal + 20
        If DGList.RowCount < 1 Then
            btnNext2.Enabled = False
        Else
            listDS.Clear()
            listAdapter.Fill(listDS, listScrollVal, 20, "EMP_list")
            If DGList.Rows.Count = 0 Then
                btnNext2.Enabled = False
            End If
            ' Fewer than 20 rows, an empty page included, marks the last page.
            If DGList.RowCount < 20 Then
                btnNext2.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        btnPrev.Enabled = True
        ' Same paging as btnNext2_Click, over the selected officer's items; a page of fewer than
        ' 20 items turns Next off.
        scrollVal = scrollVal + 20
        If DGSummary.RowCount < 1 Then
            btnNext.Enabled = False
        Else
            Me.pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "item_list")
            If DGSummary.Rows.Count = 0 Then
                btnNext.Enabled = False
            End If
            If DGSummary.RowCount < 20 Then
                btnNext.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        btnNext.Enabled = True
        ' Same as btnPrev2_Click for the items grid: the offset is clamped at 0, and the first
        ' page is refetched when already there.
        scrollVal = scrollVal - 20
        If scrollVal < 0 Then
            scrollVal = 0
        End If
        If DGSummary.RowCount < 1 Then
            btnPrev.Enabled = False
        Else
            Me.pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "item_list")
            If DGSummary.Rows.Count = 0 Then
                btnPrev.Enabled = False
            End If
        End If
    End Sub

End Class
