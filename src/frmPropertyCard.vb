' Runs a property card screen. The user picks a property number, or narrows to one by item and
' description, and the grid shows that property's detail rows read through a MySQL adapter twenty
' rows at a time. The selection handler and the date search each build a new adapter and DataSet
' and reset the page offset. Next and Prev then refill that same DataSet at new offsets, so they
' page through whichever query ran last. Other buttons pass the current property number to dialog
' forms for issuing, transferring, editing, disposal and details, copy the header and grid into an
' Excel template, or delete a grid row after a role check.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Globalization

Public Class frmPropertyCard
    ''' <summary>
    ''' Data-access object used by most handlers. Lookups, the paged detail command, PAR search and
    ''' deletes for the current property all go through it.
    ''' </summary>
    Dim PropertyCard As New clsProperty
    Dim PropertyType As New clsPropertyType
    ''' <summary>
    ''' Set by the last property selection or date search. Next and Prev reuse its command with a
    ''' new start row, so it must be set before paging.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    ''' <summary>
    ''' DataSet bound to the grid. Paging clears and refills its "property_list" table in place, so
    ''' the grid binding stays.
    ''' </summary>
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Zero-based start row of the page shown. It moves in steps of 20, and Prev clamps it at 0.
    ''' </summary>
    Dim scrollVal As Integer
    Dim Stock As New clsStock
    Dim Issuance As New clsIssuance

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        frmNewPropertyDetail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets the tooltips and fills the property-number and item combo boxes, each with matching
    ''' autocomplete entries, from the first column of two lookup tables.
    ''' </summary>
    Private Sub frmPropertyCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Maximized
        ToolTip1.SetToolTip(btnAdd, "Add")
        ToolTip1.SetToolTip(btnDelete, "Delete")
        ToolTip1.SetToolTip(btnDetails, "View more details.")
        ToolTip1.SetToolTip(btnDispose, "Condemn/ dispose PPE")
        ToolTip1.SetToolTip(btnEdit, "Edit")
        ToolTip1.SetToolTip(btnExport, "Export to Excel File.")
        ToolTip1.SetToolTip(btnNext, "View next page.")
        ToolTip1.SetToolTip(btnPrev, "View previous page.")
        ToolTip1.SetToolTip(btnRefresh, "Refresh/reload form.")
        ToolTip1.SetToolTip(btnRelease, "Issue PPE")
        ToolTip1.SetToolTip(btnSearch, "Search")
        ToolTip1.SetToolTip(BtnTransfer, "Transfer PPE to new accountable officer.")

        For Each Row As DataRow In PropertyCard.ListPropertyNo.Rows
            cbProperty.Items.Add(Row(0).ToString)
            cbProperty.AutoCompleteCustomSource.Add(Row(0).ToString)
        Next

        For Each Row As DataRow In PropertyCard.ListPropertyItems.Rows
            cbItems.Items.Add(Row(0).ToString)
            cbItems.AutoCompleteCustomSource.Add(Row(0).ToString)
        Next
        ' Only the item combo is switched to the custom source here, with suggest-and-append
        ' typing.
        cbItems.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbItems.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    Dim cm, cn, co, cp As String
    ''' <summary>
    ''' Fills the header fields for the chosen property number and binds the first page of its
    ''' detail rows to the grid.
    ''' </summary>
    Private Sub cbProperty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbProperty.SelectedIndexChanged

        ' The main form's role label text is passed to the detail command along with the property
        ' number.
        Dim st As String = frmMain.TSRole.Text
        ' The loop keeps the values of the last row returned; columns 0, 1 and 3 give item,
        ' description and fund, and the entity is a fixed name. With no rows, the header fields
        ' keep what the previous selection left.
        For Each items As DataRow In PropertyCard.DisplayItemProperty(cbProperty.Text, "", "").Rows
            cm = items(0).ToString
            cn = items(1).ToString
            co = items(3).ToString
            cp = "Valvivan State University"
        Next
        cbItems.Text = cm
        cbDesc.Text = cn
        txtEntity.Text = cp
        TxtFund.Text = co

        ' A new connection and adapter replace the previous ones, so later Next and Prev clicks
        ' page through this property's rows.
        Dim conn As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(PropertyCard.CMDPropertyDetail(cbProperty.Text.Trim, st), conn)
        pagingDS = New DataSet
        conn.Open()
        ' This reads up to 20 rows from the first page. scrollVal is reset here, so a new
        ' selection starts at the top.
        scrollVal = 0
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "property_list")
        conn.Close()

        Me.DGPropertyCard.DataSource = Nothing
        Me.DGPropertyCard.DataSource = pagingDS
        ' DataMember is set after DataSource, since the table name is resolved against the DataSet
        ' just assigned.
        Me.DGPropertyCard.DataMember = "property_list"
        btnPrev.Enabled = False
        ' A page of under 20 rows means the fill reached the end. Exactly 20 leaves Next on, since
        ' more rows may follow.
        If (Me.DGPropertyCard.RowCount) < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If

        Me.DGPropertyCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)


        ' Release is enabled only when the detail query returned no rows; btnRelease_Click checks
        ' the same condition again before acting.
        If DGPropertyCard.RowCount > 0 Then
            btnRelease.Enabled = False
        ElseIf DGPropertyCard.RowCount = 0 Then
            btnRelease.Enabled = True
        End If

        ' Each loaded row is locked against editing in the grid.
        For r As Integer = 0 To DGPropertyCard.RowCount - 1
            DGPropertyCard.Rows(r).ReadOnly = True
        Next

    End Sub

    ''' <summary>
    ''' Clears and refills both combo lists and binds the grid to the full, unpaged detail for the
    ''' property number in the combo's text.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        cbProperty.Items.Clear()
        cbItems.Items.Clear()
        cbProperty.AutoCompleteCustomSource.Clear()
        cbItems.AutoCompleteCustomSource.Clear()

        ' Header fields are filled from the last row returned for the combo's current text, with
        ' the same columns as the selection handler.
        For Each items As DataRow In PropertyCard.DisplayItemProperty(cbProperty.Text, "", "").Rows
            cq = items(0).ToString
            cr = items(1).ToString
            ct = "Valvivan State University"
            cs = items(3).ToString
        Next
        cbItems.Text = cq
        cbDesc.Text = cr
        txtEntity.Text = ct
        TxtFund.Text = cs


        ' This binding is not paged, so it replaces any paged view and its Next/Prev state. The
        ' paged view's DataMember goes first, unbound, as Mono's grid throws on a stale one.
        Me.DGPropertyCard.DataSource = Nothing
        Me.DGPropertyCard.DataMember = ""
        Me.DGPropertyCard.DataSource = PropertyCard.DisplayProperty(cbProperty.Text, "", "")
        ' Release is only turned off here, never back on, so it keeps its earlier state when the
        ' refreshed grid is empty.
        If DGPropertyCard.RowCount > 0 Then
            btnRelease.Enabled = False
        End If
        ' Both lists are rebuilt from fresh queries after the clears above, so no entry is added
        ' twice.
        For Each Row As DataRow In PropertyCard.ListPropertyNo.Rows
            cbProperty.Items.Add(Row(0).ToString)
            cbProperty.AutoCompleteCustomSource.Add(Row(0).ToString)
        Next

        For Each Row As DataRow In PropertyCard.ListPropertyNo.Rows
            cbItems.Items.Add(Row(1).ToString)
            cbItems.AutoCompleteCustomSource.Add(Row(1).ToString)
        Next
    End Sub


    ''' <summary>Mono's grid applies AutoSizeColumnsMode only to the rows it has when the columns
    ''' are made, so the columns are sized again to the rows that binding adds.</summary>
    Private Sub DGPropertyCard_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DGPropertyCard.DataBindingComplete
        DGPropertyCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub
    Private Sub DGPropertyCard_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPropertyCard.CellContentClick

    End Sub
    ''' <summary>
    ''' Opens the Excel template in a reports folder under My Documents through late-bound COM. It
    ''' writes the header fields into fixed cells, copies grid rows from sheet row 8 down, then
    ''' shows Excel to the user.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim entryNo, clm, row As Integer
        Dim StartRow As Integer = 7
        Dim Execp As Object
        Dim Exwb As Object
        Dim Exws As Object

        ' Path.Combine gets one string already joined, so the separator comes from the
        ' concatenation; the template name is appended with a backslash.
        Dim save_path As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports")
        ' Needs Excel installed. If CreateObject fails it throws before the Try, so there is no
        ' instance to quit.
        Execp = CreateObject("Excel.Application")
        ' On any error inside, the hidden Excel instance is told to quit before the exception is
        ' rethrown.
        Try
        Exwb = Execp.Workbooks.Open(save_path & "\Property Card.xltx")
        Exws = Exwb.WorkSheets(1)
        With Exws
            Dim a As Integer = DGPropertyCard.RowCount() - 1
            ' Header cells by (row, column): entity B3, fund I3, item C4, description C5, property
            ' number I4.
            .cells(3, 2) = txtEntity.Text.Trim
            .cells(3, 9) = TxtFund.Text.Trim
            .cells(4, 3) = cbItems.Text.Trim
            .cells(5, 3) = cbDesc.Text.Trim
            .cells(4, 9) = cbProperty.Text.Trim
            ' StartRow is raised before each write, so the first grid row lands on sheet row 8 and
            ' row n on row 8 + n.
            For row = 0 To a
                StartRow += 1
                Dim Par As String
                ' Grid column 0 goes to sheet column A.
                Par = DGPropertyCard.Rows(row).Cells(0).Value
                .cells(StartRow, 1) = Par
                ' Sheet column clm takes grid column clm - 1, and only sheet columns 2 to 7 are
                ' written. For example, grid columns 1 to 6 fill B to G, and grid columns from 7
                ' on are not copied.
                For clm = 2 To DGPropertyCard.Columns.Count - 1
                    Dim el As Integer = StartRow

                    If clm < 8 Then
                        If clm < 6 Then
                            Dim tu As String = DGPropertyCard.Rows(row).Cells(clm - 1).Value.ToString
                            .cells(el, clm) = tu
                        Else
                            Dim tu As String = DGPropertyCard.Rows(row).Cells(clm - 1).Value.ToString
                            .cells(el, clm) = tu
                        End If
                    End If
                Next

            Next
        End With
        Catch
            Execp.Quit()
            Throw
        End Try
        ' Excel is made visible only after every row is written, leaving the filled, unsaved
        ' workbook open for the user to print or save.
        Execp.Visible = True

    End Sub

    Dim cq, cr, cs, ct As String
    ''' <summary>
    ''' Rebuilds the description combo from the details listed for the chosen item. It blanks the
    ''' old description first, so a stale one cannot carry into the next lookup.
    ''' </summary>
    Private Sub cbItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbItems.SelectedIndexChanged
        cbDesc.Items.Clear()
        cbDesc.Text = ""

        Dim table_list As DataTable = PropertyCard.ListDetail(cbItems.Text, "")
        For Each Row As DataRow In table_list.Rows
            cbDesc.Items.Add(Row(0).ToString)
        Next

        ' Autocomplete uses the list items themselves, so it follows the rebuilt list with no
        ' separate custom source.
        cbDesc.AutoCompleteSource = AutoCompleteSource.ListItems
        cbDesc.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    ''' <summary>
    ''' Looks up properties by the chosen description and item and puts the first match's property
    ''' number in the property combo's text.
    ''' </summary>
    Private Sub cbDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDesc.SelectedIndexChanged
        For Each items As DataRow In PropertyCard.DisplayItemProperty("", cbDesc.Text, cbItems.Text).Rows
            cbProperty.Text = items(0).ToString
            ' When several properties share the same item and description, only the first row
            ' returned is used.
            Exit For
        Next

        Me.DGPropertyCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    ''' <summary>
    ''' Works like the property selection but limits rows to the date range. It also replaces the
    ''' adapter that paging uses, so Next and Prev then page through the search results.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Create a MySqlConnection object
        Dim st As String = frmMain.TSRole.Text
        ' The start keeps its time of day, while the end is moved to the last second of its date:
        ' an end date of day D becomes D 23:59:59. Both use the invariant culture, so the text has
        ' the same digits and separators on any locale.
        Dim datefrom As String = DTFrom.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim dateto As String = DTTo.Value.Date.AddDays(1).AddSeconds(-1).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim conn As New MySqlConnection(StrConnection)
        pagingAdapter = New MySqlDataAdapter(PropertyCard.CMDPropertyDetailByDate(cbProperty.Text.Trim, st, datefrom, dateto), conn)
        pagingDS = New DataSet
        conn.Open()
        ' Reset so the search results start at their first page.
        scrollVal = 0
        pagingAdapter.Fill(pagingDS, scrollVal, 20, "property_list")
        conn.Close()

        Me.DGPropertyCard.DataSource = Nothing
        Me.DGPropertyCard.DataSource = pagingDS
        Me.DGPropertyCard.DataMember = "property_list"
        btnPrev.Enabled = False
        If (Me.DGPropertyCard.RowCount) < 20 Then
            btnNext.Enabled = False
        Else
            btnNext.Enabled = True
        End If

        Me.DGPropertyCard.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)


        If DGPropertyCard.RowCount > 0 Then
            btnRelease.Enabled = False
        ElseIf DGPropertyCard.RowCount = 0 Then
            btnRelease.Enabled = True
        End If

        For r As Integer = 0 To DGPropertyCard.RowCount - 1
            DGPropertyCard.Rows(r).ReadOnly = True
        Next

    End Sub

    Private Sub cbItems_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbItems.KeyPress

    End Sub

    ''' <summary>
    ''' With an empty grid, it opens the old-inventory issue form with the property number preset
    ''' and its Save button shown. Otherwise it opens the transfer form with the property number.
    ''' </summary>
    Private Sub BtnTransfer_Click(sender As Object, e As EventArgs) Handles BtnTransfer.Click
        Dim TotalRows As Integer = DGPropertyCard.Rows.Count
        Dim StrPropertyTransfer As String = cbProperty.Text
        If TotalRows = 0 Then
            frmIssueOldInventory.StrProNoIssued = Me.cbProperty.Text
            frmIssueOldInventory.txtPropertyNo.Text = StrPropertyTransfer
            frmIssueOldInventory.lblIniProNo.Text = StrPropertyTransfer

            Dim dtPrd As DataTable
            dtPrd = PropertyType.DisplayPropertyType()
            frmIssueOldInventory.btnSave.Visible = True

            frmIssueOldInventory.ShowDialog()
        Else
            frmPropertyTransfer.StrProNoTransfer = Me.cbProperty.Text
            frmPropertyTransfer.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Users whose role label reads "Supply Officer:" or "Client:" must pass a second sign-in as
    ''' Administrator or Supervisor. Any other role opens the edit form directly, and both branches
    ''' set it up the same way.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or
            frmMain.TSRole.Text = "Client:" Then
            ' The authorization fields are blanked before the dialog opens, so a role left from an
            ' earlier check cannot grant access.
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""
            frmAuthorization.ShowDialog()
            ' The role label is read after the modal dialog closes. If it was closed without
            ' signing in, the label stays blank and the refusal message shows.
            If frmAuthorization.lblRole.Text = "Administrator" Or
                frmAuthorization.lblRole.Text = "Supervisor" Then
                Dim StrPropertyTransfer As String = cbProperty.Text
                frmNewPropertyCard.Text = "Edit Property, Plant and Equipment Details"
                frmNewPropertyCard.txtPropertyNo.Text = StrPropertyTransfer
                frmNewPropertyCard.lblIniProNo.Text = StrPropertyTransfer
                Dim dtProperty As DataTable
                dtProperty = PropertyType.DisplayPropertyType()
                ' Column 1 of the property-type table fills the edit form's code combo and its
                ' autocomplete list.
                For Each dRow As DataRow In dtProperty.Rows()
                    frmNewPropertyCard.CBCode.Items.Add(dRow(1).ToString)
                    frmNewPropertyCard.CBCode.AutoCompleteCustomSource.Add(dRow(1).ToString)
                Next
                frmNewPropertyCard.btnSave.Visible = True
                frmNewPropertyCard.ShowDialog()
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            Dim StrPropertyTransfer As String = cbProperty.Text
            frmNewPropertyCard.Text = "Edit Property, Plant and Equipment Details"
            frmNewPropertyCard.txtPropertyNo.Text = StrPropertyTransfer
            frmNewPropertyCard.lblIniProNo.Text = StrPropertyTransfer
            Dim dtProperty As DataTable
            dtProperty = PropertyType.DisplayPropertyType()
            For Each dRow As DataRow In dtProperty.Rows()
                frmNewPropertyCard.CBCode.Items.Add(dRow(1).ToString)
                frmNewPropertyCard.CBCode.AutoCompleteCustomSource.Add(dRow(1).ToString)
            Next
            frmNewPropertyCard.btnSave.Visible = True
            frmNewPropertyCard.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same role gate as Edit. The row to delete is identified by the date in column 0 and
    ''' the code in column 4 of the current grid row, together with the property number.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or
            frmMain.TSRole.Text = "Client:" Then
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""
            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or
                frmAuthorization.lblRole.Text = "Supervisor" Then
                ' Any failure shows its message, including no current row or a date
                ' that won't parse.
                Try
                    ' Column 0 is parsed with the current culture and rewritten in the invariant
                    ' MySQL layout, so a time of 3:05 PM becomes 15:05:00.
                    Dim onDate As DateTime = Date.Parse(CType(DGPropertyCard.CurrentRow.Cells(0).Value, String))
                    Dim dat As String = onDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                    Dim code As String = CType(DGPropertyCard.CurrentRow.Cells(4).Value, String)
                    ' Nothing is deleted unless the user answers Yes. The grid is not reloaded
                    ' afterwards, so the change shows only after Refresh or a new selection.
                    If MsgBox("Are sure you want to delete record? It may cause inconsitency of the property card.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete Property Card Detail") = MsgBoxResult.Yes Then
                        PropertyCard.DeletePropertyDetails(dat, code, cbProperty.Text)
                        MsgBox("Property detail deleted. Please adjust other property card details accordingly.", MsgBoxStyle.Information, "Property Detail Deleted")
                    Else
                        MsgBox("Operation cancel. No record were deleted.", MsgBoxStyle.Information, "Delete Info.")
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Delete Property Card Detail")
                End Try
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' Roles outside the gate skip authorization, and the steps then match the gated
            ' branch.
            Try
                Dim onDate As DateTime = Date.Parse(CType(DGPropertyCard.CurrentRow.Cells(0).Value, String))
                Dim dat As String = onDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Dim code As String = CType(DGPropertyCard.CurrentRow.Cells(4).Value, String)
                If MsgBox("Are sure you want to delete selected record? It may cause inconsitency of the property card.", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete Property Card Detail") = MsgBoxResult.Yes Then
                    PropertyCard.DeletePropertyDetails(dat, code, cbProperty.Text)
                    MsgBox("Property detail deleted. Please adjust other property card details accordingly.", MsgBoxStyle.Information, "Property Detail Deleted")
                Else
                    MsgBox("Operation cancel. No record were deleted.", MsgBoxStyle.Information, "Delete Info.")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Delete Property Card Detail")
            End Try
        End If
    End Sub

    Private Sub btnAdd_MouseHover(sender As Object, e As EventArgs) Handles btnAdd.MouseHover
        ToolTip1.Show("Create New Blank Property Card or Create New PAR for the Current Property", btnAdd)
    End Sub

    Private Sub BtnTransfer_MouseHover(sender As Object, e As EventArgs) Handles BtnTransfer.MouseHover
        ToolTip1.Show("Transfer PPE To New User", BtnTransfer)
    End Sub

    Private Sub btnRefresh_MouseHover(sender As Object, e As EventArgs) Handles btnRefresh.MouseHover
        ToolTip1.Show("Refresh Form", btnRefresh)
    End Sub

    Private Sub btnExport_MouseHover(sender As Object, e As EventArgs) Handles btnExport.MouseHover
        ToolTip1.Show("Export form to Excel file for printing", btnExport)
    End Sub

    Private Sub btnDelete_MouseHover(sender As Object, e As EventArgs) Handles btnDelete.MouseHover
        ToolTip1.Show("Delete selected record.", btnDelete)
    End Sub

    ''' <summary>
    ''' Acts only when the grid is empty, and sets the receipt form's title from the property's
    ''' amount.
    ''' </summary>
    Private Sub btnRelease_Click(sender As Object, e As EventArgs) Handles btnRelease.Click
        If DGPropertyCard.RowCount = 0 Then
            frmPAR.StrProNumber = cbProperty.Text
            frmPAR.txtFund.Text = TxtFund.Text
            ' The property number is escaped before it goes into the SQL text. A row comes back
            ' only when the amount is under 15000, which gives the Inventory Custodian Slip title;
            ' no row, including a property that is not found, gives the receipt title. So 14999
            ' gives ICS and 15000 gives PAR.
            Dim ProductAmount As String = "Select property_no from tbl_property where property_no = '" & MySqlHelper.EscapeString(cbProperty.Text) & "' and amount < 15000"
            Dim dtProductAmount As DataTable
            dtProductAmount = LocalConnect(ProductAmount)
            If dtProductAmount.Rows.Count < 1 Then
                frmPAR.Text = "Property Acknowledgement Receipt"
                frmPAR.ShowDialog()
            Else
                frmPAR.Text = "Inventory Custodian Slip"
                frmPAR.ShowDialog()
            End If

        End If

    End Sub

    Private Sub btnRelease_MouseHover(sender As Object, e As EventArgs) Handles btnRelease.MouseHover
        ToolTip1.Show("Release property.", btnRelease)
    End Sub

    ''' <summary>
    ''' Fills the disposal report form with the current holder and the property's description and
    ''' amount, then shows it.
    ''' </summary>
    Private Sub btnDispose_Click(sender As Object, e As EventArgs) Handles btnDispose.Click
        Dim StrPropertyNo = cbProperty.Text
        If StrPropertyNo = "" Then
            MsgBox("Please select a property.", MsgBoxStyle.Information, "Information")
            Exit Sub
        Else
            ' Open transfers are rows with no receiving officer. If several match, the last row's
            ' PAR, officer and office stay in the form.
            Dim ProductAmount As String = "select par_no, from_officer, office from tbl_transfer where property_no = '" & MySqlHelper.EscapeString(StrPropertyNo) & "' and to_officer is null"
            Dim dtpna As DataTable
            dtpna = LocalConnect(ProductAmount)
            For Each dRow As DataRow In dtpna.Rows
                Dim parno, officer, office As String
                parno = dRow(0).ToString
                officer = dRow(1).ToString
                office = dRow(2).ToString
                frmReportOnLSDDP.cbAccountable.Text = officer
                frmReportOnLSDDP.cbPAR.Text = parno
                frmReportOnLSDDP.lblOffice.Text = office
            Next
        End If

        ' The three description columns are joined with commas. Each matching row adds a grid line
        ' whose first cell holds the text Remove.
        Dim Product As String = "Select concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc), amount from tbl_property where property_no = '" & MySqlHelper.EscapeString(StrPropertyNo) & "' "
        Dim dtProduct As DataTable
        dtProduct = LocalConnect(Product)
        For Each drow As DataRow In dtProduct.Rows
            Dim ppe, desc, amount As String
            ppe = drow(0).ToString
            amount = drow(1)
            frmReportOnLSDDP.DGProperty.Rows.Add("Remove", StrPropertyNo, ppe, amount)
        Next

        frmReportOnLSDDP.ShowDialog()
    End Sub

    Private Sub DGPropertyCard_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPropertyCard.CellContentDoubleClick

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Checks the current page first. A full page of 20 moves the offset on by 20 and refills the
    ''' table in place; a short page only disables Next.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        btnPrev.Enabled = True
        If (Me.DGPropertyCard.RowCount) < 20 Then
            btnNext.Enabled = False
        Else
            scrollVal = scrollVal + 20
            ' The table is cleared first, since Fill would otherwise add the new page beneath the
            ' old one.
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "property_list")
            ' After the refill, fewer than 20 rows means this is the last page.
            If (Me.DGPropertyCard.RowCount) < 20 Then btnNext.Enabled = False
        End If
    End Sub

    Private Sub DGPropertyCard_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPropertyCard.CellDoubleClick

        ' Column 1 holds the PAR number and column 8 the PTR number. Double-clicks on other
        ' columns do nothing.
        If e.RowIndex < 0 Then Exit Sub
        ' The PAR cell fills the PAR form's code box. Each matching row sets the title from its
        ' amount through Val, so 14999 gives ICS Details, 15000 or more gives PAR Details, and an
        ' empty amount reads as 0. The last row decides.
        If e.ColumnIndex = 1 Then
            Dim StrPARNo As String = CStr(DGPropertyCard(e.ColumnIndex, e.RowIndex).Value)
            frmPAR.txtCode.Text = StrPARNo
            Dim cnt As Integer
            For Each dr As DataRow In PropertyCard.SearchPAR(StrPARNo).Rows()
                cnt = 1 + cnt
                Dim Rowcounter As Integer = frmPAR.dgProperty.RowCount
                Dim PAR As String = dr(0).ToString
                Dim PPE As String = dr(1).ToString
                Dim PPEDesc As String = dr(2).ToString
                Dim Unit As String = dr(3).ToString
                Dim Qty As String = dr(4).ToString
                Dim Amount As String = dr(6).ToString
                Dim Date_Received As String = dr(7).ToString
                Dim Condition As String = dr(8).ToString
                frmPAR.txtFund.Text = TxtFund.Text
                If Val(Amount) < 15000 Then
                    frmPAR.Text = "ICS Details"
                Else
                    frmPAR.Text = "PAR Details"
                End If
            Next
            frmPAR.ShowDialog()


        ElseIf e.ColumnIndex = 8 Then
            Dim PTR_No As String = DGPropertyCard(e.ColumnIndex, e.RowIndex).Value.ToString
            ' An empty PTR number opens nothing.
            If PTR_No = "" Then
            Else
                ' Opens the transfer form titled for updating, with the PTR number in its
                ' StrProNoTransfer field.
                frmPropertyTransfer.Text = "Update Transfer Details"
                frmPropertyTransfer.StrProNoTransfer = PTR_No
                frmPropertyTransfer.ShowDialog()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the same form as Edit, titled with the property number and with its Save button
    ''' hidden. No role check is made here.
    ''' </summary>
    Private Sub btnDetails_Click(sender As Object, e As EventArgs) Handles btnDetails.Click
        Dim StrPropertyTransfer As String = cbProperty.Text
        frmNewPropertyCard.Text = StrPropertyTransfer & " Details"
        frmNewPropertyCard.txtPropertyNo.Text = StrPropertyTransfer
        frmNewPropertyCard.lblIniProNo.Text = StrPropertyTransfer
        Dim dtProperty As DataTable
        dtProperty = PropertyType.DisplayPropertyType()
        For Each dRow As DataRow In dtProperty.Rows()
            frmNewPropertyCard.CBCode.Items.Add(dRow(1).ToString)
            frmNewPropertyCard.CBCode.AutoCompleteCustomSource.Add(dRow(1).ToString)
        Next

        frmNewPropertyCard.btnSave.Visible = False
        frmNewPropertyCard.ShowDialog()
    End Sub

    ''' <summary>
    ''' Moves the offset back 20, clamped at 0, and refills the table in place. Next is re-enabled
    ''' because the page being left lies after the one loaded.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        btnNext.Enabled = True
        scrollVal = scrollVal - 20
        If scrollVal < 0 Then scrollVal = 0
        ' An empty current page disables Prev without fetching, although the offset has already
        ' moved back.
        If (Me.DGPropertyCard.RowCount) < 1 Then
            btnPrev.Enabled = False
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 20, "property_list")
            ' Prev stays enabled at offset 0, so another click reloads the first page.
            If (Me.DGPropertyCard.Rows.Count = 0) Then
                btnPrev.Enabled = False
            End If
        End If
    End Sub
End Class
