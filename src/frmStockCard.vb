' Shows a stock card: combo boxes filled at load pick a stock number, item and description, and
' the stock's movements load into a grid twenty rows at a time through a MySqlDataAdapter.
' Selecting a stock number or searching by date builds the adapter and the first page into the
' shared pagingAdapter, pagingDS and scrollVal, and the Next and Prev buttons reuse them, so one
' of those two steps must run before paging. The grid can be exported into an Excel template, and
' double-clicking a cell opens the matching issuance slip or PO delivery. UserRole looks up a
' user's role by name and password.
Imports MySql.Data.MySqlClient
Public Class frmStockCard
    ''' <summary>
    ''' Adapter of the last stock selection or date search; Next and Prev refill from it.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the current page in its "stock_list" table, which is bound to the grid.
    ''' </summary>
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Start row offset of the current page, a multiple of 20.
    ''' </summary>
    Dim scrollVal As Integer
    Dim Stock As New clsStock
    Dim Issuance As New clsIssuance
    Public StrUserRoles As String
    Public Shared SC As frmStockCard

    ''' <summary>Mono's grid applies AutoSizeColumnsMode only to the rows it has when the columns
    ''' are made, so the columns are sized again to the rows that binding adds.</summary>
    Private Sub DGStockCard_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGStockCard.DataBindingComplete
        DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
    ''' <summary>
    ''' Binds the grid to what Stock.DisplayStockCard returns, through a new BindingSource, after
    ''' dropping the previous binding.
    ''' </summary>
    Sub bindStockCardData(ByVal StrStock)
        DGStockCard.DataSource = Nothing
        DGStockCard.DataSource = New BindingSource(Stock.DisplayStockCard(StrStock), Nothing)

    End Sub

    Private Sub frmStockCard_Load(sender As Object, e As EventArgs) Handles Me.Load
        ToolTip1.SetToolTip(btnNext, "View next page.")
        ToolTip1.SetToolTip(btnPrev, "View previous page")
        ToolTip1.SetToolTip(btnEdit, "Edit selected row.")
        ToolTip1.SetToolTip(btnExport, "Export form to Excel file.")
        ToolTip1.SetToolTip(btnRefresh, "Refresh/reload form")
        ToolTip1.SetToolTip(btnSearch, "Search record")
        Me.cbStock.Items.Clear()
        Me.cbItems.Items.Clear()
        DGStockCard.ReadOnly = True
        DGStockCard.AllowUserToAddRows = False
        Me.WindowState = FormWindowState.Maximized
        ' Stock numbers come from column 2 of the supply records, item names from column 0 of
        ' DisplayItem.
        Dim dtRec As DataTable = LocalConnect(Stock.DisplayRecord("Supply"))
        Dim dtRecS As DataTable = Stock.DisplayItem()
        For Each drow As DataRow In dtRec.Rows
            Me.cbStock.Items.Add(drow(2).ToString)
            cbStock.AutoCompleteCustomSource.Add(drow(2).ToString)
        Next
        For Each drow As DataRow In dtRecS.Rows
            Me.cbItems.Items.Add(drow(0).ToString)
            cbItems.AutoCompleteCustomSource.Add(drow(0).ToString)
        Next
        ' The custom sources are set after they are filled. Refresh clears Items and these
        ' sources before refilling them.
        cbItems.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbStock.AutoCompleteSource = AutoCompleteSource.CustomSource
        ' Paging stays off until a stock number is picked or a search runs, because pagingAdapter
        ' is still Nothing until then.
        btnAdd.Enabled = False
        btnPrev.Enabled = False
        btnNext.Enabled = False

    End Sub

    Private Sub cbStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStock.SelectedIndexChanged
        ' Each returned row overwrites the detail fields, so the last row's values stay: column 5
        ' reorder point, 4 unit, 1 item, 2 description.
        For Each drow As DataRow In Stock.SelectedStock(Me.cbStock.Text.Trim(), Me.cbItems.Text.Trim(), Me.cbDesc.Text.Trim()).Rows '// item details required in display
            Me.txtReorder.Enabled = False
            Dim StrReorder As String = drow(5).ToString()
            Dim StrUnit As String = drow(4).ToString()
            Me.txtReorder.Text = StrReorder
            Me.txtUnit.Text = StrUnit
            Me.cbItems.Text = drow(1).ToString()
            ' Description is set after the item, because a change of the item selection runs
            ' cbItems_SelectedIndexChanged, which clears cbDesc.
            cbDesc.Text = drow(2).ToString()
        Next
        '// Load/show Stock Card data gridview of selected Stock #

        Dim conPaging As MySqlConnection

        conPaging = New MySqlConnection(StrConnection)

        ' The adapter gets a fresh connection and the query from CMDDisplayStockCard for the stock
        ' number and the role shown in frmMain.
        pagingAdapter = New MySqlDataAdapter(Stock.CMDDisplayStockCard(Me.cbStock.Text.Trim(),
                                                                      frmMain.TSRole.Text),
                                                                      conPaging)
        pagingDS = New DataSet
        scrollVal = 0
        conPaging.Open()
        ' Fill with a start record and a maximum loads at most 20 rows from offset scrollVal, here
        ' 0 for the first page.
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "stock_list")
        conPaging.Close()
        DGStockCard.DataSource = Nothing
        DGStockCard.DataSource = pagingDS
        DGStockCard.DataMember = "stock_list"
        btnPrev.Enabled = False
        ' Fewer than 20 rows means the whole result fits on one page; exactly 20 leaves Next
        ' enabled even when no further rows exist.
        If DGStockCard.RowCount < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
            DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

        End If
    End Sub

    Private Sub cbStock_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbStock.KeyPress

    End Sub

    Private Sub cbItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbItems.SelectedIndexChanged
        ' The description list is rebuilt for the chosen item, so it offers only that item's
        ' descriptions.
        Me.cbDesc.Items.Clear()
        Me.cbDesc.Text = ""
        '//display item description or nomenclature of selected item.
        For Each drow As DataRow In Stock.DisplayDesc(Me.cbItems.Text.Trim()).Rows
            cbDesc.Items.Add(drow(0).ToString)
        Next
        cbDesc.AutoCompleteSource = AutoCompleteSource.ListItems
        cbDesc.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    Private Sub cbItems_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbItems.SelectedValueChanged

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim StrStock As String = Me.cbStock.Text.Trim()

    End Sub

    Private Sub cbDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDesc.SelectedIndexChanged
        ' The first stock number found for the item and description goes into cbStock, and Exit
        ' Sub skips the resize, which runs only when nothing is found.
        For Each drow As DataRow In Stock.DisplayStockNo(Me.cbItems.Text.Trim(), Me.cbDesc.Text.Trim()).Rows
            cbStock.Text = drow(0)
            Exit Sub
        Next
        DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

    End Sub

    Private Sub frmStockCard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' At first show the grid is bound through bindStockCardData with whatever stock text the
        ' combo box holds.
        bindStockCardData(Me.cbStock.Text.Trim())

    End Sub

    '// edit button
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click

    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim objExcel, objWB, objWS
        Dim rowCount As Integer
        Dim colCount As Integer
        ' Data rows start at sheet row 13, just below the header cells written in rows 8 to 10.
        Dim rowCol As Integer = 12
        Dim strFile As String = IO.Path.Combine({My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/" & "DORDEFEN-SupplySystemReports"})

        ' Excel is driven by late-bound COM automation, so every member below is resolved at run
        ' time.
        objExcel = CreateObject("Excel.Application")
        Try
        ' The template StockCard.xlsx is opened from a reports folder under My Documents.
        objWB = objExcel.Workbooks.Open(strFile & "\StockCard.xlsx")
        objWS = objWB.WorkSheets(1)
        With objWS
            .cells(8, 2) = Me.cbItems.Text.Trim
            .cells(9, 2) = Me.cbDesc.Text.Trim
            .cells(10, 3) = Me.txtUnit.Text.Trim

            .cells(8, 8) = Me.cbStock.Text.Trim
            .cells(9, 8) = Me.txtReorder.Text.Trim

            ' Grid row n goes to sheet row 12 + n, its first cell to sheet column 1.
            For rowCount = 1 To DGStockCard.RowCount
                rowCol += 1
                .cells(rowCol, 1) = DGStockCard.Rows(rowCount - 1).Cells(0).Value
                For colCount = 1 To DGStockCard.Columns.Count - 1

                    ' Grid column 1 goes to sheet column 2; columns 2 and up shift by two, so grid
                    ' column 2 lands in sheet column 4 and sheet column 3 stays empty.
                    If colCount < 2 Then
                        Dim r As String = DGStockCard.Rows(rowCount - 1).Cells(colCount).Value.ToString
                        .cells(rowCol, colCount + 1) = r
                    Else
                        Dim r As String = DGStockCard.Rows(rowCount - 1).Cells(colCount).Value.ToString
                        .cells(rowCol, colCount + 2) = r
                    End If

                Next

            Next
        End With


        Catch
            ' On any failure Excel is quit and the exception rethrown, so no hidden Excel instance
            ' is left running; on success Excel is made visible with the filled, unsaved workbook.
            objExcel.Quit()
            Throw
        End Try
        objExcel.Visible = True
    End Sub

    Private Sub DGStockCard_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGStockCard.CellContentClick

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        '// reload stock no. 
        Me.cbStock.Items.Clear()
        Me.cbItems.Items.Clear()
        cbStock.AutoCompleteCustomSource.Clear()
        cbItems.AutoCompleteCustomSource.Clear()
        Dim dtRec As DataTable = LocalConnect(Stock.DisplayRecord("Supply"))
        Dim dtRecS As DataTable = Stock.DisplayItem()
        For Each drow As DataRow In dtRec.Rows
            Me.cbStock.Items.Add(drow(2).ToString)
            cbStock.AutoCompleteCustomSource.Add(drow(2).ToString)
        Next
        For Each drow As DataRow In dtRecS.Rows
            Me.cbItems.Items.Add(drow(0).ToString)
            cbItems.AutoCompleteCustomSource.Add(drow(0).ToString)
        Next
        cbItems.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbStock.AutoCompleteSource = AutoCompleteSource.CustomSource

        ' Detail fields are refilled from the current stock, item and description; the last
        ' returned row wins.
        For Each drow As DataRow In Stock.SelectedStock(Me.cbStock.Text.Trim(), Me.cbItems.Text.Trim(), Me.cbDesc.Text.Trim()).Rows '// item details required in display

            Me.cbDesc.Text = drow(2).ToString
            Me.cbItems.Text = drow(1).ToString
            Me.txtReorder.Text = drow(5).ToString
            Me.txtUnit.Text = drow(4).ToString

        Next
        ' Runs the stock selection handler directly to reload the first grid page and reset
        ' paging.
        cbStock_SelectedIndexChanged(sender, e)
        ' Add is enabled only when a stock number is present.
        If cbStock.Text.Trim() = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True
        End If
        DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    Private Sub DGStockCard_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGStockCard.CellDoubleClick
        ' The double-clicked cell's value is used as the document number. If it matches an RIS it
        ' opens that RIS, otherwise it is opened as a PO delivery. It handles CellDoubleClick, the
        ' event that Mono's grid raises on a double-click (it never raises CellContentDoubleClick).
        Dim StrIssuance As String = DGStockCard.CurrentCell.Value.ToString
        If Issuance.DisplayDTRIS(StrIssuance).Rows.Count <> 0 Then
            ' The slip opens in view mode even if it was closed in edit mode, and without its new
            ' row: under Mono, a grid shown again with the current cell on its new row takes that
            ' row as begun, and the RIS's last line is then drawn and edited as the new row.
            frmRIS.RemoveRowButtons()
            frmRIS.btnEdit.Image = My.Resources.Resources.Edit_File_48px
            frmRIS.txtRequested.Text = ""
            frmRIS.cbOffice.Text = ""
            frmRIS.txtReceived.Text = ""
            frmRIS.cbSupplier.Text = ""
            frmRIS.txtPO.Text = ""
            frmRIS.txtFund.Text = ""
            frmRIS.DTReceived.Text = ""
            frmRIS.cbIssuedBy.Text = ""
            frmRIS.dgRecord.Rows.Clear()
            Dim cell As Int32 = 0
            frmRIS.dgRecord.Columns("clmQuantity").Visible = True
            frmRIS.btnSave.Visible = False
            frmRIS.dgRecord.DataSource = Nothing
            frmRIS.dgRecord.Rows.Clear()

            frmRIS.Text = "Edit Supply and Property Issuance"
            ' Each row overwrites the slip fields; the date goes to frmRIS.StrDate and the number
            ' to StrRIS rather than into controls.
            For Each drow As DataRow In Issuance.DisplayRIS(StrIssuance).Rows
                frmRIS.txtRequested.Text = (drow(0).ToString())
                frmRIS.cbOffice.Text = (drow(1).ToString())
                frmRIS.txtReceived.Text = (drow(5).ToString())
                frmRIS.cbSupplier.Text = (drow(6).ToString())
                frmRIS.txtPO.Text = (drow(7).ToString())
                frmRIS.txtFund.Text = (drow(8).ToString())
                frmRIS.StrDate = (drow(9).ToString())
                frmRIS.cbIssuedBy.Text = (drow(4).ToString())
                frmRIS.StrRIS = StrIssuance
            Next
            frmRIS.Text = "Edit Supply and Property Issuance"
            ' ShowDialog opens the slip modally, so this handler waits until it closes.
            frmRIS.ShowDialog()
        Else
            ' Title and PO box are set before OpenWindowsForm is given the form name and the same
            ' title.
            frmNewDelivery.Text = "Edit PO No. " & StrIssuance
            frmNewDelivery.txtPO.Text = StrIssuance
            OpenWindowsForm("frmNewDelivery", "Edit PO No. " & StrIssuance)
        End If
    End Sub

    '// delete button
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Reads the first selected row, which must exist: SelectedRows(0) raises an exception when
        ' no row is selected. Column 0 is formatted as a date and time string.
        Dim DTIssued As String = Format(DGStockCard.SelectedRows(0).Cells(0).Value, "yyyy-MM-dd HH:mm:ss")
        Dim StrStock As String = cbStock.Text.Trim()
        Dim IntQuantity As String = DGStockCard.SelectedRows(0).Cells(2).Value.ToString()

        Dim StrIssued As String = DGStockCard.SelectedRows(0).Cells(4).Value.ToString()
        Dim StrSupplier As String = DGStockCard.SelectedRows(0).Cells(6).Value.ToString()
        ' Rows with an empty column 4 are left alone; only rows with an issued value are passed to
        ' DeleteIssuance.
        If StrIssued.Trim() = "" Then
            Exit Sub
        Else
            Issuance.DeleteIssuance(StrStock, IntQuantity, DTIssued, StrSupplier)
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' A search needs a stock number; with none it only resizes the columns.
        If cbStock.Text <> "" Then

            ' The invariant culture keeps the date separators fixed whatever the machine's locale.
            ' The To bound is taken as the end of its day.
            Dim DateFrom As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim DateTo As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim conPaging As MySqlConnection
            conPaging = New MySqlConnection(StrConnection)
            ' Same paging setup as a stock selection, but with the query from DisplayRecordByDate,
            ' so Next and Prev then page through the search results.
            pagingAdapter = New MySqlDataAdapter(Stock.DisplayRecordByDate(DateFrom,
                                                                 DateTo,
                                                                 cbStock.Text.Trim(),
                                                                 frmMain.TSRole.Text),
                                                                 conPaging)
            pagingDS = New DataSet
            scrollVal = 0
            conPaging.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "stock_list")
            conPaging.Close()
            DGStockCard.DataSource = Nothing
            DGStockCard.DataSource = pagingDS
            DGStockCard.DataMember = "stock_list"
            btnPrev.Enabled = False
            If DGStockCard.RowCount < 20 Then
                btnNext.Enabled = False
                ' Exit Sub skips the final resize when the result fits on one page.
                Exit Sub
            Else
                btnNext.Enabled = True
                DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

            End If
        End If
        DGStockCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    Private Sub DGStockCard_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles DGStockCard.RowPrePaint

        ' Each row's prepaint recolors every row. The office is read from column clmOffice.
        ' Blank Office rows are green and the rest light cyan.
        For row As Integer = 0 To DGStockCard.Rows.Count - 1


            ' A DBNull office gives an empty string from ToString, so such rows also turn green.
            Dim strOffice = DGStockCard.Rows(row).Cells("clmOffice").Value.ToString

            If strOffice = "" Then
                DGStockCard.Rows(row).DefaultCellStyle.BackColor = Color.Green

            Else
                DGStockCard.Rows(row).DefaultCellStyle.BackColor = Color.LightCyan
            End If

        Next
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        btnPrev.Enabled = True
        ' The offset moves before the fill, so from 0 the next fill reads rows 21 to 40.
        scrollVal += 20
        ' This count is of the page still shown, taken before the new page is fetched.
        If DGStockCard.RowCount < 1 Then
            btnNext.Enabled = False
        Else
            ' Clearing first makes the new page replace the old one instead of being appended to
            ' it.
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "stock_list")
            ' An empty new page disables Next; scrollVal stays past the end and Prev steps back
            ' from there.
            If DGStockCard.RowCount = 0 Then
                btnNext.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        btnNext.Enabled = True
        ' Steps back one page, for example from 40 to 20; on reaching 0 Prev is disabled.
        scrollVal -= 20

        pagingDS.Clear()
        ' Fill opens and closes the adapter's closed connection by itself, so no Open is needed
        ' here.
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "stock_list")

        If scrollVal > 0 Then

        Else
            btnPrev.Enabled = False
        End If
    End Sub
    Public Function UserRole(ByVal StrUserName As String, ByVal StrPass As String) As String
        ' When no user matches, Nothing is returned.
        Dim StrRole As String = Nothing
        Dim dtRole As New DataTable
        Using conRole As New MySqlConnection(StrConnection)
            ' The values go in as parameters, and binary makes the user name match case-sensitive
            ' in MySQL.
            Using cmdRole As New MySqlCommand("Select user_roles from tbl_users where binary user_name = @user_name And user_password = @user_password", conRole)
                cmdRole.Parameters.AddWithValue("@user_name", StrUserName)
                cmdRole.Parameters.AddWithValue("@user_password", StrPass)
                Using daRole As New MySqlDataAdapter(cmdRole)
                    daRole.Fill(dtRole)
                End Using
            End Using
        End Using
        ' Each matching row overwrites StrRole, so with several matches the last row's role is
        ' returned.
        For Each drow As DataRow In dtRole.Rows
            StrRole = (drow(0).ToString)
        Next
        Return StrRole
    End Function

End Class
