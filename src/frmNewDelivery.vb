' Drives the stock delivery window: it records a purchase order header (fund cluster, supplier,
' date, office, officer, IAR and OR numbers) and lists the supplies and properties delivered under
' it in dgDelivery. The form has two modes keyed on its caption: "New Stock Delivery" for a fresh
' PO, or "Edit PO No. " followed by the PO number, and the code recovers the number by dropping
' that 12-character prefix with Substring(12) or Remove(0, 12). Entering or leaving the PO box
' looks the number up in tbl_po_details; when it is found, the form switches to edit mode, fills
' the header and reloads the grid from Stock.ListItemUnderPO. Items are added and edited through
' one reused frmNewStocks instance, deleted in the grid after role, issuance and balance checks
' against the local and online databases, and saving can end by filling property stickers in an
' Excel template.
Imports Microsoft.Office.Interop
Imports System.IO
Imports SupplyOffice_IS.ModConn
Public Class frmNewDelivery
    ''' <summary>
    ''' Helper instances shared by the handlers below: Supplier fills the supplier list, Stock
    ''' lists, deletes and queues item changes, and PropertyType lists property numbers; they are
    ''' Public so other code holding this form can reach them.
    ''' </summary>
    Public Supplier As New clsSupplier
    Public Stock As New clsStock
    Public Issuance As New clsIssuance
    Public PropertyType As New clsProperty
    Dim AryProperty As New ArrayList
    Dim _myCBIndex As Integer
    Dim _myCBChanging As Boolean = False
    ''' <summary>
    ''' PO numbers of undeleted deliveries, loaded in Load and appended again after each save;
    ''' txtPO_KeyDown uses Contains on it to decide whether Enter should look a PO up or only add it
    ''' to the suggestions.
    ''' </summary>
    Dim lst As New List(Of String)
    ''' <summary>
    ''' One child item form, constructed with a reference to this form and reused for every Add and
    ''' Edit; because the same instance outlives each dialog, the Edit path overwrites each field it
    ''' shows before calling ShowDialog.
    ''' </summary>
    Dim frmStock As New frmNewStocks(Me)
    ''' <summary>
    ''' Suggestion list bound to txtPO.AutoCompleteCustomSource; built from lst in Load and
    ''' btnSave_Click, and shrunk by the Delete key in txtPO_KeyDown.
    ''' </summary>
    Dim MySource As New AutoCompleteStringCollection

    ''' <summary>
    ''' Purchase-order helper, used by btnEditPO_Click to write the header through UpdatePODetails.
    ''' </summary>
    Dim PO As New clsPO
    ''' <summary>
    ''' Set to the running instance in Load, so code elsewhere can reach the open delivery form
    ''' through frmNewDelivery.f.
    ''' </summary>
    Public Shared f As frmNewDelivery

    ''' <summary>
    ''' Escapes a value with MySqlHelper.EscapeString before it is pasted between single quotes in a
    ''' query string; Nothing is returned as is rather than turned into an empty string. Each value
    ''' placed inside quotes in this form's SQL goes through it, while numeric parts such as
    ''' Val(RQTY) are concatenated as numbers.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Prepares the form when it first shows: it sets tooltips, PO suggestions and fund clusters,
    ''' then branches on the caption. In edit mode it reads the PO header, locks the header controls
    ''' and reloads the item grid; in new mode it fills empty dropdowns, turns on suggestion typing
    ''' for the PO and supplier boxes, and leaves btnAdd off until the header is complete.
    ''' </summary>
    Sub frmNewDelivery_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnAdd, "Add new item")
        ToolTip1.SetToolTip(btnEdit, "Edit PO details")
        ToolTip1.SetToolTip(btnSave, "Save Record")
        ' Timer1_Tick re-evaluates btnAdd on every tick until FormClosed stops the timer, so any
        ' Enabled value set for btnAdd later in this method is replaced on the next tick.
        Timer1.Start()

        'Setting the method of connection for stock form because i created instance of the form in this form instead of the main form.
        f = Me

        'Create source for auto complete on PO Text Box
        Dim tbl_dt As DataTable = ModConn.LocalConnect("Select po_num from tbl_po_details where tbl_po_details.is_deleted = 0")
        ' Column 0 is po_num; each value goes into lst as it comes back, with no de-duplication.
        For Each row As DataRow In tbl_dt.Rows
            lst.Add(row(0))
        Next

        MySource.AddRange(lst.ToArray)
        txtPO.AutoCompleteCustomSource = MySource


        'Listing the Fund Cluster Text Box
        Dim tbl_dt1 As DataTable = ModConn.LocalConnect("Select distinct fund_cluster from tbl_po_details")

        ' Fund clusters come from every PO row with no is_deleted filter, so the dropdown still
        ' offers values used only by deleted POs.
        txtFund.Items.Clear()
        For Each row As DataRow In tbl_dt1.Rows
            txtFund.Items.Add(row(0))
        Next

        'Code will run if user edit PO Delivery
        If Text <> "New Stock Delivery" Then
            ' The caption is expected to read "Edit PO No. " plus the number; that prefix is 12
            ' characters, so for "Edit PO No. 2021-05" Substring(12) yields "2021-05".
            txtPO.Text = Text.Substring(12)
            ' Header columns used below by position: 1 delivery date, 2 fund cluster, 3 supplier,
            ' 4 office, 5 officer, 8 IAR number, 9 OR number. Only the first matching row is read;
            ' if none match, the header controls keep their current text.
            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_po_details where po_num = '" & SqlEscape(txtPO.Text) & "' and tbl_po_details.is_deleted = 0")
            ' Rebuilding the caption from the trimmed box text means later Substring(12) calls see
            ' exactly the PO number without surrounding spaces.
            Text = "Edit PO No. " & txtPO.Text.Trim
            lblTitle.Text = "Edit PO No. " & txtPO.Text.Trim
            For Each row As DataRow In tbl_dt2.Rows
                ' Fund, supplier, date, officer and office are assigned straight from the row, so
                ' a database null there raises a cast error; only IAR and OR go through ToString,
                ' which turns a null into an empty string.
                txtFund.Text = row(2)
                cbSupplier.Text = row(3)
                txtDate.Value = Convert.ToDateTime(row(1))
                lblDate.Text = row(1)
                cbOfficer.Text = row(5)
                cbOffice.Text = row(4)
                txtIAR.Text = row(8).ToString
                txtOR.Text = row(9).ToString
                Exit For
            Next
            ' In edit mode the header stays read-only; btnEdit is the way to unlock it, and
            ' btnEditPO then saves the change.
            btnEdit.Visible = True
            txtFund.Enabled = False
            cbSupplier.Enabled = False
            txtDate.Enabled = False
            cbOffice.Enabled = False
            cbOfficer.Enabled = False
            txtPO.Enabled = False
            txtIAR.Enabled = False
            txtOR.Enabled = False

            'Listing the Supplier TextBox
            For Each row As DataRow In Supplier.DisplaySupplier.Rows
                cbSupplier.Items.Add(row(0))
            Next

            ' Officer and office lists are filled in edit mode as well, so the header dropdowns
            ' are usable once btnEdit unlocks them.
            Dim tbl_dt3 As DataTable = ModConn.LocalConnect("Select distinct emp_name from tbl_emp")
            For Each row As DataRow In tbl_dt3.Rows
                cbOfficer.Items.Add(row(0).ToString)
            Next


            Dim tbl_dt4 As DataTable = ModConn.LocalConnect("Select distinct office from tbl_office")
            For Each row As DataRow In tbl_dt4.Rows
                cbOffice.Items.Add(row(0).ToString)
            Next

            ' Item rows by position: 0 property number, 1 stock number, 2 item, 3 description, 4
            ' additional description, 5 stock type, 6 property type, 7 unit, 8 old quantity, 9
            ' received quantity, 10 price, 11 remarks. Each becomes a grid row in the order Edit,
            ' Delete, stock no, property no, item, description, additional description, stock
            ' type, property type, unit, old qty, received qty, unit price, total, remarks, which
            ' is the order the click handler reads back by index.
            Dim tbl_dt5 As DataTable = Stock.ListItemUnderPO(txtPO.Text)
            dgDelivery.Rows.Clear()
            For Each row As DataRow In tbl_dt5.Rows
                Dim stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, RQTY, OldQTY, QTY, Remarks As String
                Dim UnitPrice As String
                stockNo = row(1).ToString
                PropertyNo = row(0).ToString
                Item = row(2).ToString
                Desc = row(3).ToString
                AddDesc = row(4).ToString
                StockType = row(5).ToString
                PropertyType = row(6).ToString
                Unit = row(7).ToString
                RQTY = row(9).ToString
                OldQTY = row(8).ToString
                ' The total is the stored price times the received quantity, e.g. row(10) = 50
                ' with RQTY = 10 gives QTY = 500; Val turns blank or non-numeric text into 0, so a
                ' missing price gives a total of 0.
                QTY = (Val(row(10).ToString) * Val(RQTY)).ToString
                Remarks = row(11).ToString
                ' Unit price is the total over the quantity, e.g. 500 / 10 = 50. Val returns Double,
                ' so a zero quantity gives Infinity or NaN rather than an exception. This is
                ' computed before RQTY is forced to "1" for properties.
                UnitPrice = (Val(QTY) / Val(RQTY)).ToString()
                ' Rows with a property number always show a received quantity of 1; UnitPrice and
                ' QTY were already computed from the stored quantity and are not recomputed. Both
                ' branches add the same cells.
                If PropertyNo <> "" Then
                    RQTY = "1"


                    dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, UnitPrice, QTY, Remarks)
                Else
                    dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, UnitPrice, QTY, Remarks)

                End If

            Next
            ' Without the placeholder row, Rows.Count equals the number of real items, which
            ' btnSave_Click's RowCount = 0 check and the row loop in the click handler rely on.
            dgDelivery.AllowUserToAddRows = False
            btnAdd.Enabled = True
        Else
            ' A new delivery starts with btnAdd off; Timer1_Tick turns it on once every required
            ' header field has text.
            btnAdd.Enabled = False

            ' New mode clears each list before filling it, so the dropdowns hold exactly the
            ' current employee names and offices.
            Dim tbl_dt3 As DataTable = ModConn.LocalConnect("Select distinct emp_name from tbl_emp")
            cbOfficer.Items.Clear()
            For Each row As DataRow In tbl_dt3.Rows
                cbOfficer.Items.Add(row(0).ToString)
            Next


            Dim tbl_dt4 As DataTable = ModConn.LocalConnect("Select distinct office from tbl_office")
            cbOffice.Items.Clear()
            For Each row As DataRow In tbl_dt4.Rows
                cbOffice.Items.Add(row(0).ToString)
            Next

            'Initialize AutoComplete for PO Number Field
            txtPO.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtPO.AutoCompleteSource = AutoCompleteSource.CustomSource
            ToolTip1.SetToolTip(btnEdit, "Edit PO Number Details")
            btnEdit.Visible = False
            btnSave.Visible = True

            dgDelivery.Enabled = True
            dgDelivery.AllowUserToAddRows = False
            dgDelivery.ReadOnly = False
            ' After the grid-wide ReadOnly = False, the quantity and unit-price columns are opened
            ' by name as well, so those two stay editable even if they were locked one by one.
            dgDelivery.Columns("clmQTY").ReadOnly = False
            dgDelivery.Columns("clmUnitPrice").ReadOnly = False

            dgDelivery.Rows.Clear()
            If Text <> "New Stock Delivery" Then
                Dim tbl_dt10 As DataTable = PropertyType.ListPropertyNo
                For Each row As DataRow In tbl_dt10.Rows
                    Dim PropertyNo, Desc, AddDesc As String
                    PropertyNo = row(1).ToString
                    Desc = row(2).ToString
                    AddDesc = PropertyNo & ", " & Desc
                Next
            End If

            'Listing the Supplier TextBox
            cbSupplier.Items.Clear()
            For Each row As DataRow In Supplier.DisplaySupplier.Rows
                cbSupplier.Items.Add(row(0))
            Next
            ' ListItems limits supplier suggestions to the names just loaded from
            ' Supplier.DisplaySupplier.
            cbSupplier.AutoCompleteSource = AutoCompleteSource.ListItems
            cbSupplier.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        End If


        dgDelivery.Visible = True

        WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Handles clicks on the two button columns: column 0 opens the row in frmStock for editing,
    ''' column 1 deletes it. Both read cells by index in the order rows are added (2 stock no, 3
    ''' property no, 9 unit, 10 old qty, 11 received qty, 12 unit price, 13 total, 14 remarks), and
    ''' both stop when the item has already left the supply office. Clicks in any other column do
    ''' nothing.
    ''' </summary>
    Private Sub dgDelivery_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgDelivery.CellContentClick
        ' Static locals keep their values between clicks for the life of the form instance; each
        ' LatestBalance is only overwritten when its stock-card query returns a row, so with no
        ' stock-card history the check uses the balance left by an earlier click, or 0 on the
        ' first.
        Static BalanceDiff As Integer
        Static LatestBalance1 As Integer
        Static LatestBalance2 As Integer
        Static LatestBalance3 As Integer
        Static LatestBalance4 As Integer

        If e.ColumnIndex = 0 Then
            'Edit Function
            frmStock.txtQty.Enabled = True
            frmStock.cbPropertyType.Enabled = True
            txtFund.Enabled = True


            Dim StockNo, PropertyNo, Items, Desc, AddDesc, StockType, PropertyType, Unit, QTY, Remarks As String
            Dim TotalPrice, UnitPrice As String
            ' Cell values are assigned to String without ToString, so an empty cell gives Nothing;
            ' the comparisons with "" below still treat it as empty, because VB string equality
            ' counts Nothing and "" as equal.
            StockNo = dgDelivery.Item(2, e.RowIndex).Value
            PropertyNo = dgDelivery.Item(3, e.RowIndex).Value
            Items = dgDelivery.Item(4, e.RowIndex).Value
            Desc = dgDelivery.Item(5, e.RowIndex).Value
            AddDesc = dgDelivery.Item(6, e.RowIndex).Value
            StockType = dgDelivery.Item(7, e.RowIndex).Value
            PropertyType = dgDelivery.Item(8, e.RowIndex).Value
            Unit = dgDelivery.Item(9, e.RowIndex).Value
            QTY = dgDelivery.Item(11, e.RowIndex).Value
            UnitPrice = dgDelivery.Item(12, e.RowIndex).Value
            TotalPrice = dgDelivery.Item(13, e.RowIndex).Value
            Remarks = dgDelivery.Item(14, e.RowIndex).Value

            ' Editing is refused for a property already issued under a PAR (par_no set in
            ' tbl_property) or one with an open return record in tbl_aritems (status 0, not
            ' deleted); a supply item is refused once any stock-card row for this stock number and
            ' PO carries an RIS number.
            If PropertyNo <> "" Then
                Dim tbl_dt6 As DataTable = ModConn.LocalConnect("Select * from tbl_property where property_no = '" & SqlEscape(PropertyNo) & "' and par_no is not null")
                Dim tbl_dt7 As DataTable = ModConn.LocalConnect("Select * from tbl_aritems where pro_no = '" & SqlEscape(PropertyNo) & "' and status = 0 and is_deleted = 0")
                If tbl_dt6.Rows.Count >= 1 And PropertyNo <> "" Then
                    MsgBox("Property cannot be edited because it is already issued to an employee.", vbInformation, "Edit Item Failed")
                    Exit Sub
                ElseIf tbl_dt7.Rows.Count > 0 Then
                    MsgBox("Property cannot be edited because it is returned to the Supply and Property Office.", vbInformation, "Edit Item Failed")
                    Exit Sub
                End If
            Else
                Dim SQL6 As String = "Select * from tbl_stockcard where stock_no = '" & SqlEscape(StockNo) & "' and ris is not null and po_num = '" & SqlEscape(txtPO.Text) & "'"
                Dim tbl_dt6 As DataTable = ModConn.LocalConnect(SQL6)
                If tbl_dt6.Rows.Count > 0 Then
                    MsgBox("Item cannot be edited or deleted since it is already issued.", vbInformation, "Failed")
                    Exit Sub
                End If

            End If

            ' Paints the row being edited red and resets every other row to the default colour, so
            ' the highlight marks only the row the dialog is changing.
            For i As Integer = 0 To dgDelivery.Rows.Count - 1
                If i = e.RowIndex Then
                    dgDelivery.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Red
                Else
                    dgDelivery.Rows(i).DefaultCellStyle.BackColor = Color.Empty
                End If
            Next


            frmStock.Text = "Edit Item Details"
            frmStock.CBItems.Text = Items
            frmStock.cbDesc.Text = Desc
            frmStock.cbUnit.Text = Unit
            frmStock.txtQty.Text = QTY
            frmStock.txtTotalPrice.Text = TotalPrice
            frmStock.txtUnitPrice.Text = UnitPrice
            frmStock.txtremarks.Text = Remarks
            ' Column 10 holds the old quantity and is shown as the reorder quantity; for
            ' property-only rows it is blanked again below.
            frmStock.txtReOrderQTY.Text = dgDelivery.Item(10, e.RowIndex).Value

            ' Three layouts: property only ticks Property and shows property number, additional
            ' description and property type; supply only ticks Supply and shows the stock number
            ' with the stock type in the type box; a row with both numbers ticks both boxes and
            ' fills both sets. This form's txtFund stays enabled only in the property-only case.
            If StockNo = "" And PropertyNo <> "" Then
                frmStock.cbProperty.Checked = True
                frmStock.cbSupply.Checked = False
                frmStock.txtPropertyNo.Text = PropertyNo
                frmStock.txtAddDesc.Text = AddDesc
                frmStock.cbPropertyType.Text = PropertyType
                frmStock.txtStockNo.Text = ""
                frmStock.txtReOrderQTY.Text = ""
                frmStock.txtQty.Enabled = True
                frmStock.cbPropertyType.Enabled = True
                txtFund.Enabled = True
            ElseIf StockNo <> "" And PropertyNo = "" Then
                frmStock.cbSupply.Checked = True
                frmStock.cbProperty.Checked = False
                frmStock.txtStockNo.Text = StockNo
                frmStock.txtPropertyNo.Text = ""
                frmStock.txtAddDesc.Text = ""
                frmStock.cbPropertyType.Text = StockType
                frmStock.txtQty.Enabled = True
                frmStock.cbPropertyType.Enabled = True
                txtFund.Enabled = False
            Else
                frmStock.cbProperty.Checked = True
                frmStock.txtPropertyNo.Text = PropertyNo
                frmStock.txtAddDesc.Text = AddDesc
                frmStock.cbPropertyType.Text = PropertyType
                frmStock.cbSupply.Checked = True
                frmStock.txtStockNo.Text = StockNo
                frmStock.txtQty.Enabled = True
                frmStock.cbPropertyType.Enabled = True
                txtFund.Enabled = False
            End If

            ' ShowDialog blocks until frmStock closes; this handler does nothing further after the
            ' dialog returns.
            frmStock.ShowDialog()
            'End Edit Function Here
        ElseIf e.ColumnIndex = 1 Then
            'Run this code when user want to delete an item
            Dim StockNo, PropertyNo, Items, Desc, AddDesc, StockType, PropertyType, Unit, RQTY, QTY As String
            Dim TotalPrice As String
            ' For deletes, RQTY comes from column 11 (received quantity) and is what gets
            ' subtracted from stock balances below; QTY is the total from column 13.
            StockNo = dgDelivery.Item(2, e.RowIndex).Value
            PropertyNo = dgDelivery.Item(3, e.RowIndex).Value
            Items = dgDelivery.Item(4, e.RowIndex).Value
            Desc = dgDelivery.Item(5, e.RowIndex).Value
            AddDesc = dgDelivery.Item(6, e.RowIndex).Value
            StockType = dgDelivery.Item(7, e.RowIndex).Value
            PropertyType = dgDelivery.Item(8, e.RowIndex).Value
            Unit = dgDelivery.Item(9, e.RowIndex).Value
            RQTY = dgDelivery.Item(11, e.RowIndex).Value
            QTY = dgDelivery.Item(13, e.RowIndex).Value
            TotalPrice = dgDelivery.Item(14, e.RowIndex).Value


            ' The deletion date is the delivery date picker in invariant "yyyy-MM-dd HH:mm:ss"
            ' form, the same format used for every date this form passes to the data layer.
            Dim delDate As String = Me.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Dim PONumber As String = txtPO.Text
            ' Role label text from the main window, compared below with the exact strings "Supply
            ' Officer:" and "Client:", colon included.
            Dim CurrentRole As String = frmMain.TSRole.Text

            Dim tbl_dt6 As DataTable = ModConn.LocalConnect("Select * from tbl_property where property_no = '" & SqlEscape(PropertyNo) & "' and par_no is not null")
            ' Ordered newest first, so row 0 is the most recent bal_qty for this stock number
            ' under this PO.
            Dim SQL As String = "Select bal_qty from tbl_stockcard where po_num = '" & SqlEscape(PONumber) & "' and stock_no = '" & SqlEscape(StockNo) & "' and is_deleted <> 1 order by tbl_stockcard.date desc"
            Dim tbl_dt7 As DataTable = ModConn.LocalConnect("Select * from tbl_aritems where property_no = '" & SqlEscape(PropertyNo) & "' and status = 0 and is_deleted = 0")
            Dim tbl_dt9 As DataTable = ModConn.LocalConnect(SQL)

            If tbl_dt9.Rows.Count >= 1 Then
                Dim OrigBalQTY As Integer = Val(tbl_dt9.Rows(0)(0).ToString)

                ' Difference between the grid quantity and that balance, e.g. 10 received with a
                ' balance of 7 gives 3.
                BalanceDiff = Val(RQTY) - OrigBalQTY
            End If

            ' The issuance checks run before any authorisation prompt, so a blocked item never
            ' asks for credentials.
            If tbl_dt6.Rows.Count >= 1 And PropertyNo <> "" Then
                MsgBox("Property cannot be removed because it is already issued to an employee.", vbInformation, "Remove Item Failed")
                Exit Sub
            ElseIf tbl_dt7.Rows.Count > 0 Then
                MsgBox("Property cannot be deleted because it is returned to the Supply and Property Office.", vbInformation, "Remove Item Failed")
                Exit Sub
            Else

                Dim SQL6 As String = "Select * from tbl_stockcard where stock_no = '" & SqlEscape(StockNo) & "' and ris is not null and po_num = '" & SqlEscape(txtPO.Text) & "'"
                Dim tbl_dt8 As DataTable = ModConn.LocalConnect(SQL6)
                ' The stock-card issuance check applies only to supply-only rows; rows carrying a
                ' property number pass it.
                If tbl_dt8.Rows.Count > 0 And PropertyNo = "" Then
                    MsgBox("Item cannot be edited or deleted since it is already issued.", vbInformation, "Failed")
                    Exit Sub
                End If

                ' Supply officers and clients need an Administrator or Supervisor to sign in
                ' through frmAuthorization before deleting; its fields are cleared first because
                ' the form is used through its default instance and keeps text between uses. Any
                ' other role goes straight to the confirmation in the Else branch.
                If CurrentRole = "Supply Officer:" Or CurrentRole = "Client:" Then

                    frmAuthorization.txtUsername.Text = ""
                    frmAuthorization.txtPass.Text = ""
                    frmAuthorization.lblRole.Text = ""
                    frmAuthorization.ShowDialog()

                    ' The dialog reports the signed-in role through lblRole; if it closes without
                    ' a sign-in, the label stays empty and the delete is refused.
                    If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                        If MsgBox("Are you sure you want to delete selected record? Item quantity will be deducted.", vbCritical + vbQuestion + MsgBoxStyle.YesNo, "Delete Item") = vbYes Then
                            ' Three kinds of row: supply only, property only, and a row carrying
                            ' both numbers; each has its own guard and write sequence.
                            If StockNo <> "" And PropertyNo = "" Then
                                ' Stock card for this stock number, newest first; column 5 is the
                                ' "Balance QTY" alias. Grouping by the RIS number, or by a fresh
                                ' UUID when there is none, merges rows that share an RIS while
                                ' rows without one each form their own group.
                                Dim tbl_dt2 As DataTable = ModConn.LocalConnect("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units',
                                      tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.po_num, tbl_stockcard.ris) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & SqlEscape(StockNo) & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_po_details.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date desc ")

                                For Each row As DataRow In tbl_dt2.Rows
                                    LatestBalance1 = Val(row(5).ToString)
                                    Exit For
                                Next

                                ' A delete subtracts RQTY from the latest balance: balance 8 with
                                ' RQTY 10 gives -2 and is refused, while balance 10 with RQTY 10
                                ' gives 0 and is allowed.
                                If (LatestBalance1 - Val(RQTY)) < 0 Then
                                    MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                    Exit Sub
                                End If

                                ' Offline: delete locally, then record the quantity with
                                ' SaveTempItems(..., "Add") so the online item count can be
                                ' adjusted later; the message tells the user the online server
                                ' still needs updating.
                                If ModConn.OnlineServerConn = False Then
                                    'Delete Code in Ofline mode
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    Stock.SaveTempItems(StockNo, RQTY, "Add")
                                    MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                Else

                                    ' Online: the server item count is reduced first, so if that
                                    ' call throws, nothing local has happened yet and the Catch
                                    ' runs the offline path instead. Val(RQTY) is a number, so it
                                    ' is concatenated without quotes.
                                    Dim SQLQuery As String = "Update tbl_items set qty = qty - " & Val(RQTY) & " where stock_no = '" & SqlEscape(StockNo) & "'"
                                    Try
                                        ModConn.EditOnlineDatabase(SQLQuery)
                                        Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))

                                    Catch ex As Exception
                                        Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                        Stock.SaveTempItems(StockNo, RQTY, "Add")
                                        MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                    End Try

                                End If
                            ElseIf StockNo = "" And PropertyNo <> "" Then
                                Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_transfer where '" & SqlEscape(PropertyNo) & "'")
                                If tbl_dt2.Rows.Count > 0 Then
                                    MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                    Exit Sub
                                End If

                                ' The offline property delete only touches the local record;
                                ' unlike the supply path, it queues no SaveTempItems entry.
                                If ModConn.OnlineServerConn = False Then
                                    'Delete code in Offline Mode
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                Else
                                    Try
                                        ' Online, the server row is flagged deleted, and the local
                                        ' row is flagged deleted with is_online = 0; both updates
                                        ' match on property number and PO number.
                                        Dim SQLStr As String = "Update tbl_property set is_deleted = 1 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                        Dim SQLStr1 As String = "Update tbl_property set is_deleted = 1, is_online = 0 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                        ModConn.EditOnlineDatabase(SQLStr)
                                        ModConn.EditDatabase(SQLStr1)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    Catch ex As Exception
                                        Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    End Try
                                End If
                                ' Shown after either path, so the property branch gives no
                                ' separate offline notice.
                                MsgBox("Selected item/s successfully deleted.", vbInformation, "Item Deleted")
                            Else
                                ' A row with both numbers must pass both the tbl_transfer guard
                                ' and the stock-card balance check before anything is written.
                                Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_transfer where '" & SqlEscape(PropertyNo) & "'")
                                Dim tbl_dt4 As DataTable = ModConn.LocalConnect("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units',
                                      tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.po_num, tbl_stockcard.ris) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & SqlEscape(StockNo) & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_po_details.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date desc")


                                For Each row As DataRow In tbl_dt4.Rows
                                    LatestBalance2 = Val(row(5).ToString)
                                    Exit For
                                Next
                                If tbl_dt2.Rows.Count > 0 Or (LatestBalance2 - Val(RQTY)) < 0 Then
                                    MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                    Exit Sub
                                Else
                                    If ModConn.OnlineServerConn = False Then
                                        'Delete Code in Offline mode
                                        Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                        Stock.SaveTempItems(StockNo, RQTY, "Add")
                                        MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                    Else
                                        Dim SQLQuery As String = "Update tbl_items set qty = qty - " & Val(RQTY) & " where stock_no = '" & SqlEscape(StockNo) & "'"
                                        Try
                                            Dim SQLStr As String = "Update tbl_property set is_deleted = 1 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                            Dim SQLStr1 As String = "Update tbl_property set is_deleted = 1, is_online = 0 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"

                                            ' In this branch the local delete runs first, then the
                                            ' server property flag, the local flag and the server
                                            ' item count, in that order.
                                            Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                            ModConn.EditOnlineDatabase(SQLStr)
                                            ModConn.EditDatabase(SQLStr1)
                                            ModConn.EditOnlineDatabase(SQLQuery)
                                            dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                        Catch ex As Exception
                                            Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                            dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                            Stock.SaveTempItems(StockNo, RQTY, "Add")
                                            MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                        End Try
                                    End If
                                End If

                            End If
                        Else
                            MsgBox("Operation canceled. No record deleted.", vbInformation, "Delete Canceled")
                        End If
                    Else
                        MsgBox("Entered user account does not enough permission to continue the operation", vbInformation, "Authorization Failed")
                    End If
                Else
                    ' Same three-way delete as the authorised branch, without the sign-in step,
                    ' for roles other than supply officer and client.
                    If MsgBox("Are you sure you want to delete selected record? Item quantity will be deducted.", vbCritical + vbQuestion + MsgBoxStyle.YesNo, "Delete Item") = vbYes Then
                        If StockNo <> "" And PropertyNo = "" Then
                            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units',
                                      tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.po_num, tbl_stockcard.ris) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & SqlEscape(StockNo) & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_po_details.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date desc ")
                            For Each row As DataRow In tbl_dt2.Rows
                                LatestBalance3 = Val(row(5).ToString)
                                Exit For
                            Next

                            ' Same latest-balance rule as the authorised path, using its own
                            ' Static LatestBalance3.
                            If (LatestBalance3 - Val(RQTY)) < 0 Then
                                MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                Exit Sub
                            End If

                            ' Offline supply delete: local record removed, grid row dropped and
                            ' the quantity queued for the online update.
                            If ModConn.OnlineServerConn = False Then
                                'Delete Code in Offline mode
                                Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                Stock.SaveTempItems(StockNo, RQTY, "Add")
                                MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                            Else

                                Dim SQLQuery As String = "Update tbl_items set qty = qty - " & Val(RQTY) & " where stock_no = '" & SqlEscape(StockNo) & "'"
                                Try
                                    ModConn.EditOnlineDatabase(SQLQuery)
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))

                                Catch ex As Exception
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    Stock.SaveTempItems(StockNo, RQTY, "Add")
                                    MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                End Try

                            End If
                        ElseIf StockNo = "" And PropertyNo <> "" Then
                            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_transfer where '" & SqlEscape(PropertyNo) & "'")
                            If tbl_dt2.Rows.Count > 0 Then
                                MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                Exit Sub
                            End If

                            ' Property-only delete without sign-in mirrors the authorised branch:
                            ' local delete when offline, server and local flags when online.
                            If ModConn.OnlineServerConn = False Then
                                'Delete code in Offline Mode
                                Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                            Else
                                Try
                                    Dim SQLStr As String = "Update tbl_property set is_deleted = 1 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                    Dim SQLStr1 As String = "Update tbl_property set is_deleted = 1, is_online = 0 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                    ModConn.EditOnlineDatabase(SQLStr)
                                    ModConn.EditDatabase(SQLStr1)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                Catch ex As Exception
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                End Try
                            End If

                            MsgBox("Selected item/s successfully deleted.", vbInformation, "Item Deleted")
                        Else
                            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_transfer where '" & SqlEscape(PropertyNo) & "'")
                            Dim tbl_dt4 As DataTable = ModConn.LocalConnect("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units',
                                      tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.po_num, tbl_stockcard.ris) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & SqlEscape(StockNo) & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_po_details.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date desc")


                            For Each row As DataRow In tbl_dt4.Rows
                                LatestBalance4 = Val(row(5).ToString)
                                Exit For
                            Next
                            ' A mixed row needs both an empty transfer result and a non-negative
                            ' balance after subtracting RQTY.
                            If tbl_dt2.Rows.Count > 0 Or (LatestBalance4 - Val(RQTY)) < 0 Then
                                MsgBox("Item/s cannot be deleted because it will cause negative remaining balance in the Stock Card.", vbExclamation, "Delete Failed")
                                Exit Sub
                            Else
                                If ModConn.OnlineServerConn = False Then
                                    'Delete Code in Offline mode
                                    Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                    dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    Stock.SaveTempItems(StockNo, RQTY, "Add")
                                    MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                Else
                                    Dim SQLQuery As String = "Update tbl_items set qty = qty - " & Val(RQTY) & " where stock_no = '" & SqlEscape(StockNo) & "'"
                                    Try
                                        Dim SQLStr As String = "Update tbl_property set is_deleted = 1 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"
                                        Dim SQLStr1 As String = "Update tbl_property set is_deleted = 1, is_online = 0 where property_no = '" & SqlEscape(PropertyNo) & "' and po_num = '" & SqlEscape(PONumber) & "'"

                                        Stock.DeleteStockRecord(StockNo, delDate, RQTY, PONumber, PropertyNo)
                                        ModConn.EditOnlineDatabase(SQLStr)
                                        ModConn.EditDatabase(SQLStr1)
                                        ModConn.EditOnlineDatabase(SQLQuery)
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                    Catch ex As Exception
                                        dgDelivery.Rows.Remove(dgDelivery.Rows(e.RowIndex))
                                        Stock.SaveTempItems(StockNo, RQTY, "Add")
                                        MsgBox("Selected item/s successfully deleted locally. Please connect to the internet and update the online server for changes.", vbInformation, "Item Deleted")
                                    End Try
                                End If
                            End If

                        End If
                    Else
                        MsgBox("Operation canceled. No record deleted.", vbInformation, "Delete Canceled")
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' For combo-box cells, switches the editing control to DropDown so text can be typed, with
    ''' suggestions drawn from the list items; any error is ignored so the cell still opens for
    ''' editing.
    ''' </summary>
    Private Sub dgDelivery_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgDelivery.EditingControlShowing
        Try
            If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
                CType(e.Control, ComboBox).DropDownStyle = ComboBoxStyle.DropDown
                CType(e.Control, ComboBox).AutoCompleteSource = AutoCompleteSource.ListItems
                CType(e.Control, ComboBox).AutoCompleteMode = AutoCompleteMode.SuggestAppend
            End If
        Catch
        End Try
    End Sub
    Private Sub txtDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDate.ValueChanged

    End Sub

    Private Sub frmNewDelivery_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

    End Sub

    ''' <summary>
    ''' Has no Handles clause here. It appends an empty row at index n, the row count before the add
    ''' when there is no placeholder row, and makes cells 10 and 11 show their own "Save" and
    ''' "Delete" labels instead of the column's button text.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim n As Integer = dgDelivery.Rows.Count
        dgDelivery.Rows.Add()

        Dim btn As DataGridViewButtonCell = dgDelivery.Rows(n).Cells(10)
        btn.UseColumnTextForButtonValue = False
        btn.Value = "Save"

        Dim btn2 As DataGridViewButtonCell = dgDelivery.Rows(n).Cells(11)
        btn2.UseColumnTextForButtonValue = False
        btn2.Value = "Delete"
    End Sub

    ''' <summary>
    ''' Saves an unlocked header. The old PO number is read back from the caption, so a changed
    ''' txtPO means a renumbering: after Yes, UpdatePODetails receives both numbers and the form is
    ''' reset to a blank new delivery. With an unchanged number the header is saved and locked
    ''' again, and item editing is re-enabled.
    ''' </summary>
    Private Sub btnEditPO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditPO.Click
        Dim Entity As String
        Dim fund, Supplier, delDate, Officer, Office, NewPO, userDetail, OldPO, IAR, [OR] As String
        Entity = txtEntity.Text
        fund = txtFund.Text
        Supplier = cbSupplier.Text
        delDate = Me.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Officer = cbOfficer.Text
        Office = cbOffice.Text
        NewPO = txtPO.Text
        userDetail = frmMain.lblUsername.Text
        IAR = txtIAR.Text
        [OR] = txtOR.Text
        OldPO = Text.Remove(0, 12)
        ' Example: caption "Edit PO No. 100" with txtPO "101" gives OldPO "100" and NewPO "101",
        ' which takes the confirmation branch.
        If NewPO <> OldPO Then
            Dim CustMsg As Integer = MsgBox("The system detected you changed the PO Number. Items under the previous PO Number (" & OldPO & ") will transfer to this new PO Number (" & NewPO & "). Are you sure you want to continue?", vbCritical + vbQuestion + MsgBoxStyle.YesNo, "Edit PO Details")

            If CustMsg = vbYes Then
                PO.UpdatePODetails(NewPO, delDate, Supplier, Officer, Office, fund, userDetail, OldPO, IAR, [OR])
                MsgBox("PO Details updated.", vbInformation, "Edit PO Details")
                btnEdit.Visible = False
                txtDate.Enabled = True
                txtEntity.Enabled = True
                txtFund.Enabled = True
                txtPO.Enabled = True
                cbSupplier.Enabled = True
                txtPO.Text = ""
                txtFund.Text = ""
                cbSupplier.Text = ""
                btnAdd.Enabled = False
                ' The form is cleared rather than reloaded, so continuing work on the renumbered
                ' PO means entering its number again.
                dgDelivery.Rows.Clear()
                cbOffice.Text = ""
                cbOfficer.Text = ""
                cbOfficer.Enabled = True
                cbOffice.Enabled = True
                txtIAR.Text = ""
                txtIAR.Enabled = True
                txtOR.Text = ""
                txtOR.Enabled = True
                Text = "New Stock Delivery"
                lblTitle.Text = "New Stock Delivery"
                btnEdit.Image = My.Resources.Edit_File_48px
                btnEdit.Visible = False
                ToolTip1.SetToolTip(btnEdit, "Edit PO Details")
                Exit Sub
            Else
                MsgBox("Operation canceled. Changes has not been saved.", vbInformation, "Edit PO Details")
                Exit Sub
            End If
        Else
            PO.UpdatePODetails(NewPO, delDate, Supplier, Officer, Office, fund, userDetail, OldPO, IAR, [OR])
            MsgBox("PO Details updated.", vbInformation, "Edit PO Details")
            ' cbOfficer ends up disabled, which is the flag btnEdit_Click tests, so its next click
            ' unlocks the header again.
            btnEditPO.Visible = False
            btnEdit.Image = My.Resources.Edit_File_48px
            txtFund.Enabled = False
            txtDate.Enabled = False
            txtEntity.Enabled = False
            txtPO.Enabled = True
            btnAdd.Enabled = True
            cbSupplier.Enabled = False
            cbOfficer.Enabled = False
            cbOffice.Enabled = False
            txtIAR.Enabled = False
            txtOR.Enabled = False
            dgDelivery.Enabled = True
            ToolTip1.SetToolTip(btnEdit, "Edit PO Details")
            Exit Sub
        End If
    End Sub

    Private Sub CBItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub cbDesc_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' Has no Handles clause here; when attached to a combo box's DropDown event it widens the list
    ''' to fit its longest entry. Items are enumerated As String, so the list is expected to hold
    ''' only strings.
    ''' </summary>
    Private Sub cbDesc_DropDown(ByVal sender As Object, ByVal e As EventArgs)
        Dim senderComboBox As ComboBox = CType(sender, ComboBox)
        ' Save the width of the drop-down list.
        Dim width As Integer = senderComboBox.DropDownWidth
        ' Use the Graphics object to measure the string.
        Dim g As Graphics = senderComboBox.CreateGraphics()
        Dim font As Font = senderComboBox.Font
        ' Determine whether a vertical scroll bar will be displayed.
        ' If the scroll bar will be displayed (in this case, if the 
        ' Items.Count property is larger than the maximum number of
        ' items to be displayed in the drop-down portion of the 
        ' ComboBox), get its width and adjust the width that is used
        ' for MeasureString calculations.
        Dim vertScrollBarWidth As Integer = If(senderComboBox.Items.Count > senderComboBox.MaxDropDownItems, SystemInformation.VerticalScrollBarWidth, 0)
        Dim newWidth As Integer
        ' Loop through the list and calculate the width of each
        ' item. Find the maximum width of all the elements in
        ' the list.
        For Each s As String In CType(sender, ComboBox).Items
            ' Example: an entry measuring 180.6 pixels with a 17-pixel scroll bar gives
            ' CInt(180.6) + 17 = 181 + 17 = 198.
            newWidth = CInt(g.MeasureString(s, font).Width) + vertScrollBarWidth

            If width < newWidth Then
                width = newWidth
            End If
        Next
        ' Set the DropDownWidth to the maximum width. If this
        ' value equals the current value of the property, the 
        ' width is not changed.
        senderComboBox.DropDownWidth = width

    End Sub
    ''' <summary>
    ''' These text-box, checkbox and combo handlers have no Handles clause and empty bodies, so they
    ''' have no effect on the form.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub txtUnitPrice_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    End Sub

    Private Sub txtUnitPrice_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    End Sub

    Private Sub txtUnitPrice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ToolTip1_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles ToolTip1.Popup

    End Sub
    Private Sub cbProperty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cbSupply_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cbStockType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cbPropertyType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txtStockNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Strips any character outside the allowed set from the PO box as the user types: only capital
    ''' letters, digits, hyphen and dot remain, so "po-1" becomes "-1" rather than being
    ''' upper-cased. Reassigning Text raises TextChanged again; that nested pass removes nothing,
    ''' and this call's Select runs last.
    ''' </summary>
    Private Sub txtPO_TextChanged(sender As Object, e As EventArgs) Handles txtPO.TextChanged
        ' fine-tune this to suit your needs: 
        Dim validcharacters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = txtPO.Text
        ' delta becomes 1 when any character is removed, however many, so the caret moves back one
        ' place: typing "a" after "AB" gives caret 3 and text "AB", and the caret is then set to
        ' 2.
        Dim sChar As String, pos As Integer = txtPO.SelectionStart, delta As Integer
        For i As Integer = 0 To txtPO.Text.Length - 1
            sChar = txtPO.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        txtPO.Text = sometext
        txtPO.Select(pos - delta, 0)


    End Sub


    ''' <summary>
    ''' Enter either registers an unknown PO number as a suggestion or loads a known one: an
    ''' existing PO switches the form to edit mode with its header and items, otherwise the header
    ''' is unlocked for a new entry. Delete removes the current text from the suggestions and clears
    ''' the box.
    ''' </summary>
    Private Sub txtPO_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPO.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' lst holds the numbers loaded at start and after saves, so a PO typed for the first
            ' time only joins the suggestion list and is not looked up in the database on this key
            ' press.
            If lst.Contains(txtPO.Text) = False Then
                If Text <> "New Stock Delivery" And btnEditPO.Visible = True Then Exit Sub
                txtPO.AutoCompleteCustomSource.Add(txtPO.Text)
            Else
                Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_po_details where po_num = '" & SqlEscape(Me.txtPO.Text) & "' and tbl_po_details.is_deleted = 0")
                ' A blank box or the PO already in the caption stops here. In new mode,
                ' Text.Substring(12) of "New Stock Delivery" is "livery", so the comparison then
                ' only matches that literal text.
                If txtPO.Text.Trim = "" Or txtPO.Text.Trim = Text.Substring(12) Then Exit Sub
                If tbl_dt2.Rows.Count > 0 Then
                    MsgBox("Entered PO number already exist. Please note that if the item you entered in this form already exist, the system merge the quantity of the same item delivered under this PO number.", vbInformation, "Duplicate PO Number")
                    Text = "Edit PO No. " & txtPO.Text.Trim
                    lblTitle.Text = "Edit PO No. " & txtPO.Text.Trim
                    For Each row As DataRow In tbl_dt2.Rows
                        txtFund.Text = row(2)
                        cbSupplier.Text = row(3)
                        ' The stored date is copied into the picker only when it differs from the
                        ' fixed date string; lblDate still shows the raw stored value.
                        If Convert.ToDateTime(row(1)) <> "01/01/0001 12:00:00 am" Then
                            txtDate.Value = Convert.ToDateTime(row(1))
                        End If

                        lblDate.Text = row(1)
                        cbOfficer.Text = row(5)
                        cbOffice.Text = row(4)
                        txtIAR.Text = row(8).ToString
                        txtOR.Text = row(9).ToString
                        Exit For
                    Next
                    btnEdit.Visible = True
                    txtFund.Enabled = False
                    cbSupplier.Enabled = False
                    txtDate.Enabled = False
                    cbOffice.Enabled = False
                    cbOfficer.Enabled = False
                    txtIAR.Enabled = False
                    txtOR.Enabled = False
                Else
                    If Text <> "New Stock Delivery" And btnEditPO.Visible = True Then Exit Sub
                    Text = "New Stock Delivery"
                    lblTitle.Text = "New Stock Delivery"
                    For Each row As DataRow In tbl_dt2.Rows
                        txtFund.Text = row(4)
                        cbSupplier.Text = row(3)
                        txtDate.Value = Convert.ToDateTime(row(5))
                        lblDate.Text = row(5)
                        Exit For
                    Next
                    btnEdit.Visible = False
                    txtFund.Enabled = True
                    cbSupplier.Enabled = True
                    txtDate.Enabled = True
                    cbOffice.Enabled = True
                    cbOfficer.Enabled = True
                    txtIAR.Enabled = True
                    txtOR.Enabled = False
                End If

                ' Rebuilds the grid from the PO's items. The unit-price column shows the stored
                ' price row(10) and the total is row(10) times the received quantity, e.g. 50 x 4
                ' = 200; property rows show row(10) in both columns with quantity 1.
                Dim tbl_dt As DataTable = Stock.ListItemUnderPO(txtPO.Text)

                dgDelivery.Rows.Clear()
                For Each row As DataRow In tbl_dt.Rows
                    Dim stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, RQTY, OldQTY, Remarks As String
                    Dim TotalPrice As String
                    stockNo = row(1).ToString
                    PropertyNo = row(0).ToString
                    Item = row(2).ToString
                    Desc = row(3).ToString
                    AddDesc = row(4).ToString
                    StockType = row(5).ToString
                    PropertyType = row(6).ToString
                    Unit = row(7).ToString
                    RQTY = row(9).ToString
                    OldQTY = row(8).ToString
                    Remarks = row(11).ToString
                    Dim unitPrice2 As String = row(10).ToString()
                    TotalPrice = Val(row(10).ToString) * Val(RQTY)
                    If PropertyNo <> "" Then
                        RQTY = "1"
                        dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, unitPrice2, unitPrice2, Remarks)
                    Else
                        dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, unitPrice2, TotalPrice, Remarks)
                    End If
                Next
                dgDelivery.AllowUserToAddRows = False
                btnAdd.Enabled = True
                dgDelivery.Columns(0).ToolTipText = "Edit row data."
            End If

        ElseIf e.KeyCode = Keys.Delete Then
            ' The collection is assigned back after Remove so the text box uses the shortened
            ' list.
            Dim c = txtPO.AutoCompleteCustomSource
            c.Remove(txtPO.Text)
            txtPO.AutoCompleteCustomSource = c
            txtPO.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Public, so it can be called from outside the form. It needs a PO number and at least one
    ''' grid row, otherwise it stops after the warning. The method only reads the database: it
    ''' confirms the save, offers property stickers when tbl_property has undeleted rows for this
    ''' PO, refreshes the PO suggestions and clears the form through btnClearForm_Click.
    ''' </summary>
    Public Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        dgDelivery.Enabled = True
        btnAdd.Enabled = True

        Dim Entity As String
        Dim fund, Supplier, delDate, Officer, Office, NewPO, userDetail, IAR, [OR], Net As String
        Entity = txtEntity.Text
        fund = txtFund.Text
        Supplier = cbSupplier.Text
        delDate = Me.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Officer = cbOfficer.Text
        Office = cbOffice.Text
        NewPO = txtPO.Text
        userDetail = frmMain.lblUsername.Text
        IAR = txtIAR.Text
        [OR] = txtOR.Text
        Net = frmMain.tssNetStatus.Text

        If txtPO.Text.Trim = "" Or dgDelivery.RowCount = 0 Then
            MsgBox("Please fill up the form properly before saving it.", vbExclamation, "Save Failed")
            Exit Sub
        Else
            If Me.Text = "New Stock Delivery" Then
                MsgBox("New stock/s record saved.", vbInformation, "New Stock/s Delivery")
            Else
                MsgBox("Items has been saved.", vbInformation, "Edit PO Delivery")
            End If
            ' The number of distinct undeleted property rows under the PO decides whether the
            ' sticker prompt appears; the selected columns are not read here.
            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select distinct property_no , concat(ppe, ', ', tbl_property.desc, ', ', add_desc), date_acq, amount 
                                                        from tbl_property where po_num = '" & SqlEscape(txtPO.Text) & "' and is_deleted = 0")
            Dim rowCount As Integer = tbl_dt2.Rows.Count

            If rowCount > 0 Then
                Dim msgEmp As MsgBoxResult = MsgBox("There are property/ies detected under P.0. Number " & txtPO.Text & ". Do you want to print the property sticker for this item/s?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Print Property Sticker")
                If msgEmp = vbYes Then
                    MsgBox("The system will now generate the property sticker/s. Please wait for the Excel file to load all the data.", vbInformation, "Printing Property Sticker")
                    ' Calls the sticker handler directly with the same sender and e, so it builds
                    ' the sheet from txtPO before the form is cleared below.
                    btnBarCode_Click(sender, e)
                Else
                    MsgBox("Operation canceled. No property sticker will be generated.")
                End If
            End If

            'Update the AutoCompleteList
            Dim tbl_dt As DataTable = ModConn.LocalConnect("Select po_num from tbl_po_details where tbl_po_details.is_deleted = 0")
            ' Every current PO number is appended again to lst and MySource, so repeats accumulate
            ' across saves; lst.Contains in txtPO_KeyDown gives the same result with them.
            For Each row As DataRow In tbl_dt.Rows
                lst.Add(row(0))
            Next

            MySource.AddRange(lst.ToArray)
            txtPO.AutoCompleteCustomSource = MySource

            ' Clearing comes last because the property query and btnBarCode_Click above both read
            ' txtPO.
            btnClearForm_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Opens the shared item form modally under the new-item caption; a click while it is already
    ''' visible does nothing.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click

        frmStock.Text = "New Stock Item"
        If frmStock.Visible = False Then
            frmStock.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Toggles header editing, with cbOfficer.Enabled as the mode flag. When the header is
    ''' unlocked, this branch cancels: it locks the fields again and reloads fund, supplier, date,
    ''' officer and office from tbl_po_details for the PO in the caption. Otherwise it shows the
    ''' warning, unlocks the header, shows btnEditPO to save and switches the button icon to cancel.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        If cbOfficer.Enabled = True Then
            Dim Entity As String
            Dim fund, Supplier, delDate, Officer, Office, NewPO, userDetail, OldPO, IAR, [OR] As String
            Entity = txtEntity.Text
            fund = txtFund.Text
            Supplier = cbSupplier.Text
            delDate = Me.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            Officer = cbOfficer.Text
            Office = cbOffice.Text
            NewPO = txtPO.Text
            userDetail = frmMain.lblUsername.Text
            IAR = txtIAR.Text
            [OR] = txtOR.Text
            OldPO = Text.Remove(0, 12)

            txtDate.Enabled = False
            txtEntity.Enabled = False
            txtFund.Enabled = False
            txtPO.Enabled = True
            cbSupplier.Enabled = False
            btnEditPO.Visible = False
            dgDelivery.Enabled = False
            btnAdd.Enabled = True
            cbOfficer.Enabled = False
            cbOffice.Enabled = False
            dgDelivery.Enabled = True
            txtIAR.Enabled = False
            txtOR.Enabled = False
            btnEdit.Image = My.Resources.Edit_File_48px


            ' The caption still holds the number the form was opened with, so Substring(12) puts
            ' the original PO back in the box and discards any typed change.
            txtPO.Text = Text.Substring(12)

            Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_po_details where po_num = '" & SqlEscape(txtPO.Text) & "' and tbl_po_details.is_deleted = 0")
            Text = "Edit PO No. " & txtPO.Text.Trim
            lblTitle.Text = "Edit PO No. " & txtPO.Text.Trim
            For Each row As DataRow In tbl_dt2.Rows
                txtFund.Text = row(2)
                cbSupplier.Text = row(3)
                txtDate.Value = Convert.ToDateTime(row(1))
                cbOfficer.Text = row(5)
                cbOffice.Text = row(4)
                Exit For
            Next
            ToolTip1.SetToolTip(btnEdit, "Edit PO Details")

        Else
            MsgBox("Editing Purchase Order details, such as Fund Cluster, might cause inconsistent data on supplies and properties on the table below. Do you want to continue?", vbExclamation, "Warning")
            txtDate.Enabled = True
            txtEntity.Enabled = True
            txtFund.Enabled = True
            txtPO.Enabled = True
            cbSupplier.Enabled = True
            ' The grid is disabled while the header is open, so rows are not edited against a PO
            ' number that is about to change.
            dgDelivery.Enabled = False
            btnAdd.Enabled = False
            cbOfficer.Enabled = True
            cbOffice.Enabled = True
            txtIAR.Enabled = True
            txtOR.Enabled = True
            Text = "Edit PO No. " & txtPO.Text.Trim
            lblTitle.Text = "Edit PO No. " & txtPO.Text.Trim
            btnEdit.Image = My.Resources.Cancel_48px
            btnEditPO.Visible = True
            ToolTip1.SetToolTip(btnEdit, "Cancel Changes")
        End If
    End Sub

    ''' <summary>
    ''' Entity, fund, PO and supplier must all have text here; Timer1_Tick applies a stricter rule
    ''' that also needs office, officer and IAR, and sets btnAdd again on its next tick.
    ''' </summary>
    Private Sub txtEntity_TextChanged(sender As Object, e As EventArgs) Handles txtEntity.TextChanged
        If txtEntity.Text = "" Or txtFund.Text = "" Or txtPO.Text = "" Or cbSupplier.Text = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Same four-field rule as txtEntity_TextChanged, run when a fund cluster is picked from the
    ''' list.
    ''' </summary>
    Private Sub txtFund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtFund.SelectedIndexChanged
        If txtEntity.Text = "" Or txtFund.Text = "" Or txtPO.Text = "" Or cbSupplier.Text = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Same four-field rule, run when a supplier is picked from the list.
    ''' </summary>
    Private Sub cbSupplier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSupplier.SelectedIndexChanged
        If txtEntity.Text = "" Or txtFund.Text = "" Or txtPO.Text = "" Or cbSupplier.Text = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Same lookup as Enter in txtPO_KeyDown, run whenever focus leaves the PO box and without the
    ''' lst test, so a number known only to the database is still found. Any exception inside the
    ''' Try, such as a null header column or an unparsable date, ends the refresh without a message.
    ''' </summary>
    Private Sub txtPO_Leave(sender As Object, e As EventArgs) Handles txtPO.Leave
        Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select * from tbl_po_details where po_num = '" & SqlEscape(txtPO.Text) & "' and tbl_po_details.is_deleted = 0 ")
        Try

            ' Substring(12) needs a caption of at least 12 characters; both captions this form
            ' sets are longer.
            If txtPO.Text.Trim = "" Or txtPO.Text.Trim = Text.Substring(12) Then Exit Sub
            If tbl_dt2.Rows.Count > 0 Then
                MsgBox("Entered PO number already exist. Please note that if the item you entered in this form already exist, the system merge the quantity of the same item delivered under this PO number.", vbInformation, "Duplicate PO Number")
                Text = "Edit PO No. " & txtPO.Text.Trim
                lblTitle.Text = "Edit PO No. " & txtPO.Text.Trim
                For Each row As DataRow In tbl_dt2.Rows
                    txtFund.Text = row(2)
                    cbSupplier.Text = row(3)
                    txtDate.Value = Convert.ToDateTime(row(1))
                    cbOfficer.Text = row(4)
                    cbOffice.Text = row(5)
                    txtIAR.Text = row(8).ToString
                    txtOR.Text = row(9).ToString
                    Exit For
                Next
                btnEdit.Visible = True
                txtFund.Enabled = False
                cbSupplier.Enabled = False
                txtDate.Enabled = False
                cbOffice.Enabled = False
                txtIAR.Enabled = False
                cbOfficer.Enabled = False
                txtOR.Enabled = False
            Else
                ' While the header is unlocked on an edit caption, with btnEditPO visible, an
                ' unknown number is left as typed so btnEditPO_Click can treat it as a
                ' renumbering.
                If Text <> "New Stock Delivery" And btnEditPO.Visible = True Then Exit Sub
                Text = "New Stock Delivery"
                lblTitle.Text = "New Stock Delivery"
                For Each row As DataRow In tbl_dt2.Rows
                    txtFund.Text = row(4)
                    cbSupplier.Text = row(3)
                    txtDate.Value = Convert.ToDateTime(row(5))

                    Exit For
                Next
                btnEdit.Visible = False
                txtFund.Enabled = True
                cbSupplier.Enabled = True
                txtDate.Enabled = True
                cbOffice.Enabled = True
                txtIAR.Enabled = True
                cbOfficer.Enabled = True
                txtOR.Enabled = True
            End If

            ' Same grid layout as txtPO_KeyDown, with the stored price row(10) in the unit-price
            ' column and, for property rows, in the total column too.
            Dim tbl_dt7 As DataTable = Stock.ListItemUnderPO(txtPO.Text)
            dgDelivery.Rows.Clear()
            For Each row As DataRow In tbl_dt7.Rows
                Dim stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, RQTY, OldQTY, Remarks As String
                Dim TotalPrice As String
                stockNo = row(1).ToString
                PropertyNo = row(0).ToString
                Item = row(2).ToString
                Desc = row(3).ToString
                AddDesc = row(4).ToString
                StockType = row(5).ToString
                PropertyType = row(6).ToString
                Unit = row(7).ToString
                RQTY = row(9).ToString
                OldQTY = row(8).ToString
                TotalPrice = Val(row(10).ToString) * Val(RQTY)
                Remarks = row(11).ToString
                Dim TotalPrice2 As String
                TotalPrice2 = row(10).ToString
                If PropertyNo <> "" Then
                    RQTY = "1"
                    dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, TotalPrice2, TotalPrice2, Remarks)
                Else
                    dgDelivery.Rows.Add("Edit", "Delete", stockNo, PropertyNo, Item, Desc, AddDesc, StockType, PropertyType, Unit, OldQTY, RQTY, TotalPrice2, TotalPrice, Remarks)
                End If

            Next
            dgDelivery.AllowUserToAddRows = False
            btnAdd.Enabled = True

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Returns the form to a blank new delivery: it clears header and grid, unlocks the header,
    ''' hides btnEdit and resets the caption that the other handlers use as the mode flag. txtEntity
    ''' keeps its text and the dropdowns keep their items.
    ''' </summary>
    Private Sub btnClearForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClearForm.Click
        btnEdit.Visible = False
        txtDate.Enabled = True
        txtEntity.Enabled = True
        txtFund.Enabled = True
        txtPO.Enabled = True
        cbSupplier.Enabled = True
        txtPO.Text = ""
        txtFund.Text = ""
        cbSupplier.Text = ""
        btnAdd.Enabled = False
        dgDelivery.Rows.Clear()
        cbOffice.Text = ""
        cbOfficer.Text = ""
        cbOfficer.Enabled = True
        cbOffice.Enabled = True
        txtIAR.Text = ""
        txtIAR.Enabled = True
        txtOR.Text = ""
        txtOR.Enabled = True
        Text = "New Stock Delivery"
        lblTitle.Text = "New Stock Delivery"


    End Sub

    ''' <summary>
    ''' Same filter as the PO box: capital letters, digits, hyphen and dot.
    ''' </summary>
    Private Sub txtIAR_TextChanged(sender As Object, e As EventArgs) Handles txtIAR.TextChanged
        Dim validcharacters As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = txtIAR.Text
        Dim sChar As String, pos As Integer = txtIAR.SelectionStart, delta As Integer
        For i As Integer = 0 To txtIAR.Text.Length - 1
            sChar = txtIAR.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        txtIAR.Text = sometext
        txtIAR.Select(pos - delta, 0)
    End Sub

    ''' <summary>
    ''' Any undeleted PO whose iar_num equals the typed text triggers the warning, and the box is
    ''' cleared.
    ''' </summary>
    Private Sub txtIAR_Leave(sender As Object, e As EventArgs) Handles txtIAR.Leave
        Dim tbl_dt As DataTable = ModConn.LocalConnect("Select iar_num from tbl_po_details where iar_num = '" & SqlEscape(txtIAR.Text) & "' and tbl_po_details.is_deleted = 0")

        If tbl_dt.Rows.Count > 0 Then
            MsgBox("IAR number already exist. Please check data before entering it to the system.", vbExclamation, "Duplicate IAR Number")
            txtIAR.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Fills property stickers in Excel for every undeleted property under the PO in txtPO. Each
    ''' template sheet holds eight stickers in two columns (2 and 7) and four bands 15 rows apart.
    ''' Each sticker puts the name in the band's first row, the cost one row below and the
    ''' acquisition date below that, and pastes the barcode image from the clipboard one row further
    ''' down. The workbook is shown to the user, not saved or printed.
    ''' </summary>
    Private Sub btnBarCode_Click(sender As Object, e As EventArgs) Handles btnBarCode.Click
        ' Columns by position: 0 property number, 1 "ppe, desc", 2 acquisition date, 3 amount, 4
        ' additional description; the date must parse with Convert.ToDateTime.
        Dim tbl_dt2 As DataTable = ModConn.LocalConnect("Select distinct property_no , concat(ppe, ', ', tbl_property.desc), date_acq, amount, add_desc 
                                                        from tbl_property where po_num = '" & SqlEscape(txtPO.Text) & "' and is_deleted = 0")

        If tbl_dt2.Rows.Count < 1 Then
            MsgBox("No property detected under P.0. Number " & txtPO.Text & ". No Property Sticker will be generated.", vbInformation, "Property Sticker")
            Exit Sub
        End If


        Dim xlApp As New Excel.Application
        Dim xlWorkBk As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Dim userapplicationdataPath As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports")
        ' x counts stickers on the current sheet, starting from 0, and picks one of the eight
        ' slots.
        Dim x As Integer

        ' The template must be "Property Sticker.xltx" in the reports folder under My Documents.
        ' If it is missing, Excel is quit and the error raised by Workbooks.Open is passed on.
        Try
        xlWorkBk = xlApp.Workbooks.Open(userapplicationdataPath & "\Property Sticker.xltx")

        xlWorkSheet = xlWorkBk.Sheets(1)
        For Each row As DataRow In tbl_dt2.Rows

            Dim PropertyNo, items, Office, DateAcq, Cost As String
            PropertyNo = row(0).ToString
            items = row(1).ToString
            Office = row(4).ToString
            DateAcq = Convert.ToDateTime(row(2)).ToShortDateString
            Cost = row(3).ToString
            ' The image returned by ModConn.Code128 for the property number goes onto the
            ' clipboard, replacing whatever it held, and is then pasted at the slot's barcode
            ' cell.
            Dim propertybarcode As Image = ModConn.Code128(PropertyNo, "A")
            x = x + 1
            ' Slot map: slots 1 and 2 use rows 6-9, 3 and 4 rows 21-24, 5 and 6 rows 36-39, 7 and
            ' 8 rows 51-54, with odd slots in column 2 and even ones in column 7. A failed paste
            ' is ignored, so a sticker can end up with text but no barcode.
            If (x = 1) Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(9, 2))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(6, 2) = items
                xlWorkSheet.Cells(7, 2) = Cost
                xlWorkSheet.Cells(8, 2) = DateAcq
            ElseIf x = 2 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(9, 7))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(6, 7) = items
                xlWorkSheet.Cells(7, 7) = Cost
                xlWorkSheet.Cells(8, 7) = DateAcq
            ElseIf x = 3 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(24, 2))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(21, 2) = items
                xlWorkSheet.Cells(22, 2) = Cost
                xlWorkSheet.Cells(23, 2) = DateAcq
            ElseIf x = 4 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(24, 7))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(21, 7) = items
                xlWorkSheet.Cells(22, 7) = Cost
                xlWorkSheet.Cells(23, 7) = DateAcq
            ElseIf x = 5 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(39, 2))
                Catch ex As Exception

                End Try

                xlWorkSheet.Cells(36, 2) = items
                xlWorkSheet.Cells(37, 2) = Cost
                xlWorkSheet.Cells(38, 2) = DateAcq
            ElseIf x = 6 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(39, 7))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(36, 7) = items
                xlWorkSheet.Cells(37, 7) = Cost
                xlWorkSheet.Cells(38, 7) = DateAcq
            ElseIf x = 7 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(54, 2))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(51, 2) = items
                xlWorkSheet.Cells(52, 2) = Cost
                xlWorkSheet.Cells(53, 2) = DateAcq
            ElseIf x = 8 Then
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(54, 7))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(51, 7) = items
                xlWorkSheet.Cells(52, 7) = Cost
                xlWorkSheet.Cells(53, 7) = DateAcq
            ElseIf x > 8 Then
                xlWorkBk = xlApp.Workbooks.Open(userapplicationdataPath & "\Property Sticker.xltx")
                xlWorkSheet = xlWorkBk.Sheets(1)
                Clipboard.SetDataObject(propertybarcode)
                Try
                    xlWorkSheet.Paste(xlWorkSheet.Cells(9, 2))
                Catch ex As Exception

                End Try
                xlWorkSheet.Cells(6, 2) = items
                xlWorkSheet.Cells(7, 2) = Cost
                xlWorkSheet.Cells(8, 2) = DateAcq
                x = 1
            End If
        Next


        Catch
            xlApp.Quit()
            Throw
        End Try
        ' Excel is made visible only after the loop finishes, so the user sees all the filled
        ' workbooks at once.
        xlApp.Visible = True


    End Sub


    ''' <summary>
    ''' Fund cluster filter: like the PO box but spaces are allowed; lowercase letters are still
    ''' removed.
    ''' </summary>
    Private Sub txtFund_TextChanged(sender As Object, e As EventArgs) Handles txtFund.TextChanged
        ' fine-tune this to suit your needs: 
        Dim validcharacters As String = " ABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = txtFund.Text
        Dim sChar As String, pos As Integer = txtFund.SelectionStart, delta As Integer
        For i As Integer = 0 To txtFund.Text.Length - 1
            sChar = txtFund.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        txtFund.Text = sometext
        txtFund.Select(pos - delta, 0)

    End Sub


    ''' <summary>
    ''' Runs when an officer is picked from the list, not on typing. It keeps letters of both cases,
    ''' digits, space, hyphen and dot; the caret is reset only when it was past the first character,
    ''' which keeps pos - delta from going below 0.
    ''' </summary>
    Private Sub cbOfficer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOfficer.SelectedIndexChanged
        ' fine-tune this to suit your needs: 
        Dim validcharacters As String = " abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = cbOfficer.Text
        Dim sChar As String, pos As Integer = cbOfficer.SelectionStart, delta As Integer
        For i As Integer = 0 To cbOfficer.Text.Length - 1
            sChar = cbOfficer.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        cbOfficer.Text = sometext
        If pos < 1 Then
            Exit Sub
        Else
            cbOfficer.Select(pos - delta, 0)
        End If

    End Sub

    Private Sub cbOffice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOffice.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Office text is filtered on every change with the same character set as the officer box.
    ''' </summary>
    Private Sub cbOffice_TextChanged(sender As Object, e As EventArgs) Handles cbOffice.TextChanged
        ' fine-tune this to suit your needs: 
        Dim validcharacters As String = " abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = cbOffice.Text
        Dim sChar As String, pos As Integer = cbOffice.SelectionStart, delta As Integer
        For i As Integer = 0 To cbOffice.Text.Length - 1
            sChar = cbOffice.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        cbOffice.Text = sometext
        cbOffice.Select(pos - delta, 0)
    End Sub

    ''' <summary>
    ''' OR filter: letters of both cases, digits, space, hyphen and dot.
    ''' </summary>
    Private Sub txtOR_TextChanged(sender As Object, e As EventArgs) Handles txtOR.TextChanged
        ' fine-tune this to suit your needs: 
        Dim validcharacters As String = " abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-."
        Dim sometext As String = txtOR.Text
        Dim sChar As String, pos As Integer = txtOR.SelectionStart, delta As Integer
        For i As Integer = 0 To txtOR.Text.Length - 1
            sChar = txtOR.Text.Substring(i, 1)
            If validcharacters.Contains(sChar) = False Then
                sometext = sometext.Replace(sChar, String.Empty)
                delta = 1
            End If
        Next
        txtOR.Text = sometext
        txtOR.Select(pos - delta, 0)
    End Sub

    ''' <summary>
    ''' Warns about an OR number already used by another undeleted PO; the current PO is excluded by
    ''' po_num, so a PO reopened with its own OR number is not reported. The query runs before the
    ''' blank check, but a blank box returns without a message.
    ''' </summary>
    Private Sub txtOR_Leave(sender As Object, e As EventArgs) Handles txtOR.Leave
        Dim dt As DataTable = ModConn.LocalConnect("Select or_num from tbl_po_details where or_num = '" & SqlEscape(Me.txtOR.Text) & "' and po_num <> '" & SqlEscape(txtPO.Text) & "' and tbl_po_details.is_deleted = 0")
        If txtOR.Text = "" Then Exit Sub

        If dt.Rows.Count > 0 Then
            MsgBox("Office receipt number already exist. Please check data before entering it to the system.", vbExclamation, "Duplicate OR Number")
            txtOR.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' While the form is open, this tick has the final say on btnAdd: all seven header fields,
    ''' entity and IAR included, must be non-blank after trimming.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If txtPO.Text.Trim = "" Or cbOffice.Text.Trim = "" Or cbOfficer.Text.Trim = "" Or cbSupplier.Text.Trim = "" Or txtIAR.Text.Trim = "" Or txtFund.Text.Trim = "" Or txtEntity.Text.Trim = "" Then
            btnAdd.Enabled = False
        Else
            btnAdd.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Stops the timer so it no longer ticks against the closed form's controls.
    ''' </summary>
    Private Sub frmNewDelivery_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Timer1.Stop()
    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub


End Class
