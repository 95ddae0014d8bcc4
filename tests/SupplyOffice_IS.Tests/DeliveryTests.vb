Imports System.Reflection
Imports SupplyOffice_IS

''' <summary>Deliveries (frmNewDelivery, frmNewStocks), the summary of PO/IAR, the stock card with
''' its RIS form, and the inventory list.</summary>
Public Class DeliveryTests

    ''' <summary>
    ''' Fills the names that Deliver and AddItem type into the combo boxes: one supplier, one
    ''' officer of the ADMIN office, that office, and two property types, one of item_type Supply
    ''' and one of item_type PPE.
    ''' </summary>
    Private Shared Sub Seed()
        Db.Exec("Insert into tbl_supplier (name) values ('ACME TRADING')")
        Db.Exec("Insert into tbl_emp (emp_name, office) values ('JUAN CRUZ', 'ADMIN')")
        Db.Exec("Insert into tbl_office (office) values ('ADMIN')")
        Db.Exec("Insert into tbl_property_type (no, type, item_type) values ('1040401000', 'OFFICE SUPPLIES', 'Supply'), ('1060503000', 'OFFICE EQUIPMENT', 'PPE')")
    End Sub

    ''' <summary>Raises a grid's cell event on the current cell, as a click on it does.</summary>
    Private Shared Sub Raise(grid As DataGridView, eventName As String, col As Integer, row As Integer)
        ' The event carries the indexes. Setting CurrentCell first means a handler that reads the
        ' grid's current cell or row also finds the clicked one.
        grid.CurrentCell = grid(col, row)
        PropertyData.Raise(grid, eventName, col, row)
    End Sub

    ''' <summary>Fills the item dialog and saves: a supply, or a property when addDesc is given.</summary>
    Private Shared Sub AddItem(s As frmNewStocks, item As String, desc As String, unit As String, type As String, qty As String, price As String, Optional addDesc As String = Nothing, Optional numbers As List(Of String) = Nothing)
        s.CBItems.Text = item
        s.cbDesc.Text = desc
        s.cbUnit.Text = unit
        s.cbPropertyType.Text = type
        ' The Supply and Property boxes choose between a reorder quantity and an additional
        ' description. The table checks elsewhere find supplies stored with reorder_qty 5 and
        ' property with 0.
        If addDesc Is Nothing Then
            s.cbSupply.Checked = True
            s.txtReOrderQTY.Text = "5"
        Else
            s.cbProperty.Checked = True
            s.txtAddDesc.Text = addDesc
        End If
        s.txtQty.Text = qty
        s.txtUnitPrice.Text = price
        ' The number is read as the dialog shows it before Save. When numbers is Nothing, the
        ' null-conditional call skips the read altogether.
        numbers?.Add(s.txtPropertyNo.Text)
        s.btnSave.PerformClick()
    End Sub

    Private Shared Function Dialog(fill As Action(Of frmNewStocks)) As Action(Of Form)
        ' The dialog reaches the callback as a Form. CType throws InvalidCastException if any
        ' other form turns up, so a wrong window fails the test at once.
        Return Sub(d) fill(CType(d, frmNewStocks))
    End Function

    ''' <summary>File > New Supply and Property Delivery: the header, the items through the item
    ''' dialog, then Save (no stickers) unless asked not to. Returns the form left open.</summary>
    Private Shared Function Deliver(po As String, day As Integer, items As Action(Of frmNewStocks), Optional save As Boolean = True) As frmNewDelivery
        ' The menu click opens the delivery window, which is then looked up by its form name
        ' rather than taken from the click.
        UI.Answer(Sub() Forms.frmMain.NewSupplyAndPropertyDeliveryToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmNewDelivery"), frmNewDelivery)
        UI.Run(Sub()
                   f.txtPO.Text = po
                   f.txtFund.Text = "01"
                   f.cbSupplier.Text = "ACME TRADING"
                   f.cbOffice.Text = "ADMIN"
                   f.cbOfficer.Text = "JUAN CRUZ"
                   f.txtIAR.Text = "IAR-" & po
                   f.txtEntity.Text = "CAMPUS"
                   f.txtDate.Value = New Date(2026, 1, day, 9, 0, 0)
               End Sub)
        ' The item dialog is opened only once Add is enabled, and each check of the wait reads
        ' Enabled through UI.Run.
        UI.WaitFor(Function() UI.Run(Function() f.btnAdd.Enabled))
        ' One item dialog takes all the lines: each AddItem saves one, and the dialog is closed at
        ' the end so that the Add click can return.
        UI.Answer(Sub() f.btnAdd.PerformClick(), Dialog(Sub(s)
                                                            items(s)
                                                            s.Close()
                                                        End Sub))
        ' OK and No are the answers given to Save's prompts; the No is the one that turns the
        ' stickers down.
        If save Then UI.Answer(Sub() f.btnSave.PerformClick(), "OK", "No")
        Return f
    End Function

    ''' <summary>PO-1 on Jan 5 (10 reams of bond paper at 250 and a laptop) and PO-2 on Jan 10
    ''' (5 more reams), each window closed after its Save.</summary>
    Private Shared Sub TwoDeliveries()
        Seed()
        ' After both deliveries, bond paper is stock 4010-1 with stock card lines of 10 and 5, and
        ' the laptop is property 026-5030-1. The other tests start from these numbers.
        Dim f = Deliver("PO-1", 5, Sub(s)
                                       AddItem(s, "BOND PAPER", "A4 WHITE", "REAM", "OFFICE SUPPLIES", "10", "250")
                                       AddItem(s, "LAPTOP", "CORE I5", "UNIT", "OFFICE EQUIPMENT", "1", "20000", "SN-1")
                                   End Sub)
        UI.Run(Sub() f.Close())
        f = Deliver("PO-2", 10, Sub(s) AddItem(s, "BOND PAPER", "A4 WHITE", "REAM", "OFFICE SUPPLIES", "5", "250"))
        UI.Run(Sub() f.Close())
    End Sub

    ''' <summary>An issuance of 3 reams on Jan 7 under RIS 2026-01-0000, written as frmRIS writes one.</summary>
    Private Shared Sub Issue()
        ' The slip header goes in by SQL. SubtractStockRIS then lowers 4010-1 by 3, and SaveRIS
        ' writes the issue line, so the stock card reads 10, then 10 − 3 = 7, then 7 + 5 = 12
        ' after PO-2.
        Db.Exec("Insert into tbl_ris (ris_no, date, po, office, issued_by, received_by) values ('2026-01-0000', '2026-01-07 10:00:00', 'PO-1', 'ADMIN', 'admin', 'JUAN CRUZ')")
        UI.Run(Sub()
                   Dim issuance As New clsIssuance
                   issuance.SubtractStockRIS("4010-1", 3)
                   issuance.SaveRIS("01", "ADMIN", "PO-1", "ACME TRADING", "2026-01-0000", "2026-01-07 10:00:00", "4010-1", 3, "", "JUAN CRUZ", "JUAN CRUZ", "admin")
               End Sub)
    End Sub

    Private Shared Function Rows(sql As String) As String()
        ' Columns are joined with | so that a whole result compares as a string array.
        ' DBNull.ToString gives an empty string, so a null column leaves an empty segment, as in
        ' |LAPTOP|1.
        Return Db.Query(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(x) x.ToString))).ToArray()
    End Function

    Private Shared Function GridRows(g As DataGridView, ParamArray cols() As Integer) As String()
        ' Skips the grid's new-row placeholder and turns a Nothing cell value into an empty
        ' string. The grid is read through UI.Run, and rows keep their grid order.
        Return UI.Run(Function() g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", cols.Select(Function(c) If(r.Cells(c).Value, "").ToString))).ToArray())
    End Function

    <Fact>
    Public Sub DeliverySavesSuppliesAndPropertyAndItsRowsCanBeEditedAndDeleted()
        UI.Fresh()
        Seed()
        Dim f = Deliver("PO-1", 5, Sub(s)
                                       AddItem(s, "BOND PAPER", "A4 WHITE", "REAM", "OFFICE SUPPLIES", "10", "250")
                                       AddItem(s, "BALLPEN", "BLACK", "PC", "OFFICE SUPPLIES", "20", "10")
                                       AddItem(s, "LAPTOP", "CORE I5", "UNIT", "OFFICE EQUIPMENT", "1", "20000", "SN-1")
                                   End Sub, save:=False)
        ' The supplies get stock numbers 4010-1 and 4010-2 and no property number, while the
        ' laptop gets only 026-5030-1. Columns 11 and 12 hold the quantity and unit price as
        ' typed.
        Assert.Equal({"4010-1||10|250", "4010-2||20|10", "|026-5030-1|1|20000"}, GridRows(f.dgDelivery, 2, 3, 11, 12))
        ' Column 0 opens the row's item dialog for editing. The quantity goes to 12 and the
        ' description to A4 80'S, and the table checks after Save find both values.
        UI.Answer(Sub() Raise(f.dgDelivery, "CellContentClick", 0, 0), Dialog(Sub(s)
                                                                                  s.txtQty.Text = "12"
                                                                                  s.cbDesc.Text = "A4 80'S"
                                                                                  s.btnSave.PerformClick()
                                                                                  s.Close()
                                                                              End Sub))
        ' Column 1 deletes. Row 2, the laptop, goes first, so the ballpen is still at row 1 for
        ' the next delete; deleting row 1 first would have moved the laptop up into that place.
        Assert.Equal({"Are you sure you want to delete selected record? Item quantity will be deducted.", "Selected item/s successfully deleted."},
                     UI.Answer(Sub() Raise(f.dgDelivery, "CellContentClick", 1, 2), "Yes"))
        UI.Answer(Sub() Raise(f.dgDelivery, "CellContentClick", 1, 1), "Yes")
        Assert.Equal({"New stock/s record saved."}, UI.Answer(Sub() f.btnSave.PerformClick()))
        Assert.Equal({"PO-1|2026-01-05 09:00|01|ACME TRADING|ADMIN|JUAN CRUZ|IAR-PO-1"}, Rows("Select po_num, date_format(del_date, '%Y-%m-%d %H:%i'), fund_cluster, supplier, req_office, req_officer, iar_num from tbl_po_details"))
        ' The deleted ballpen stays in tbl_items with its 20 deducted to 0. Its stock card line
        ' below keeps qty 20 with a balance of 0.
        Assert.Equal({"4010-1|BOND PAPER|12|PO-1|OFFICE SUPPLIES|5", "4010-2|BALLPEN|0|PO-1|OFFICE SUPPLIES|5", "|LAPTOP|1|PO-1|OFFICE EQUIPMENT|0"}, Rows("Select stock_no, items, qty, po_num, type, reorder_qty from tbl_items order by id"))
        Assert.Equal("A4 80'S", Db.Scalar("Select description from tbl_items where stock_no = '4010-1'"))
        ' Unit prices come back with two decimals, so 250 reads 250.00. The bond paper line shows
        ' the edited 12 as both quantity and balance.
        Assert.Equal({"4010-1|12|12|250.00|PO-1", "4010-2|20|0|10.00|PO-1"}, Rows("Select stock_no, qty, bal_qty, unit_price, po_num from tbl_stockcard order by id"))
        Assert.Equal({"026-5030-1|LAPTOP|SN-1|OFFICE EQUIPMENT|20000.00|PO-1|1"}, Rows("Select property_no, ppe, add_desc, pro_type, amount, po_num, is_deleted + 0 from tbl_property"))

        ' Saved while connected, with the online server refusing the PO, it is stored once, and
        ' the refused insert's connection is closed, so a second save leaves no more open.
        Db.QueryOn(Configuration.ConfigurationManager.AppSettings("onlineconn"), "Drop table tbl_po_details")
        ' Holds the online database's session count after each save; the first save's count is the
        ' baseline for the second.
        Dim connections As New List(Of Long)
        For i = 1 To 2
            UI.Run(Sub()
                       Dim status = Forms.frmMain.tssNetStatus.Text
                       ' Connected in the status strip sends SaveNewPODetails down its online
                       ' path. The old text is restored in Finally, so a save that throws leaves
                       ' later tests with the status they began with.
                       Forms.frmMain.tssNetStatus.Text = "Connected"
                       Try
                           ' Visual Basic needs Call to run a method straight off a New expression
                           ' as a statement.
                           Call New clsPO().SaveNewPODetails("PO-2", "2026-01-06 09:00:00", "ACME TRADING", "JUAN CRUZ", "ADMIN", "01", "admin", "IAR-PO-2", "OR-2", "Main")
                       Finally
                           Forms.frmMain.tssNetStatus.Text = status
                       End Try
                   End Sub)
            ' Counts the processlist rows whose db is the database named in the online connection
            ' string, as Db's own connection sees them.
            connections.Add(CLng(Db.Scalar("Select count(*) from information_schema.processlist where db = @p0", New MySql.Data.MySqlClient.MySqlConnectionStringBuilder(Configuration.ConfigurationManager.AppSettings("onlineconn")).Database)))
        Next
        Assert.Equal(1L, Db.Scalar("Select count(*) from tbl_po_details where po_num = 'PO-2'"))
        Assert.Equal(connections(0), connections(1))
    End Sub

    <Fact>
    Public Sub PropertyNumbersCountOnByFundYearAndTypeCode()
        UI.Fresh()
        TwoDeliveries()
        Dim numbers As New List(Of String)
        Dim f = Deliver("PO-3", 12, Sub(s)
                                        AddItem(s, "LAPTOP", "CORE I7", "UNIT", "OFFICE EQUIPMENT", "1", "30000", "SN-2", numbers)
                                        AddItem(s, "STAPLER", "HEAVY DUTY", "PC", "OFFICE EQUIPMENT", "3", "500", "BLUE", numbers)
                                    End Sub)
        ' PO-1 already holds property 026-5030-1, so the new laptop takes 026-5030-2. The stapler
        ' line of 3 shows a single range, SPO26-5030-1 to 3, in the dialog.
        Assert.Equal({"026-5030-2", "SPO26-5030-1 to 3"}, numbers)
        ' The sticker button looks up property by the PO in txtPO; its refusal in the next test
        ' names the PO typed there.
        UI.Run(Sub() f.txtPO.Text = "PO-3")
        Dim stickers = PropertyData.Export(f.btnBarCode)
        ' Four property rows give four stickers and four pictures. B6, B7 and G6 fall on the
        ' laptop and the first stapler, and B21 falls on a later stapler.
        Assert.Equal({"LAPTOP, CORE I7", "30000", "STAPLER, HEAVY DUTY", "STAPLER, HEAVY DUTY"}, PropertyData.Cells(stickers, "B6", "B7", "G6", "B21"))
        Assert.Equal(4, stickers.Pictures.Count)
        ' The range becomes three rows, each at the unit price of 500.00 rather than the line
        ' total of 1500.
        Assert.Equal({"026-5030-2|30000.00", "SPO26-5030-1|500.00", "SPO26-5030-2|500.00", "SPO26-5030-3|500.00"},
                     Rows("Select property_no, amount from tbl_property where po_num = 'PO-3' order by id"))
    End Sub

    <Fact>
    Public Sub DeliveryRefusesIncompleteItemsAnEmptySaveIssuedRowsAndStickersWithoutProperty()
        UI.Fresh()
        TwoDeliveries()
        Issue()
        UI.Answer(Sub() Forms.frmMain.NewSupplyAndPropertyDeliveryToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmNewDelivery"), frmNewDelivery)
        ' With no header and no items, Save refuses before anything is written.
        Assert.Equal({"Please fill up the form properly before saving it."}, UI.Answer(Sub() f.btnSave.PerformClick()))
        ' Save in the item dialog with only Supply checked is refused. The refusal is the last
        ' message shown, and the delivery is left unsaved.
        f = Deliver("PO-3", 12, Sub(s)
                                    s.cbSupply.Checked = True
                                    s.btnSave.PerformClick()
                                End Sub, save:=False)
        Assert.Equal("Please fill-up the form properly. Cannot save item with incomplete details.", UI.Messages.Last())
        ' Nothing was saved under PO-3, so the sticker button finds no property and refuses.
        Assert.Equal({"No property detected under P.0. Number PO-3. No Property Sticker will be generated."}, UI.Answer(Sub() f.btnBarCode.PerformClick()))
        UI.Answer(Sub()
                      f.txtPO.Text = "PO-1"
                      ' OnKeyDown is protected, so it is called by reflection. Enter in the PO box
                      ' loads PO-1's saved rows into the grid, the laptop first and then the bond
                      ' paper.
                      GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtPO, {New KeyEventArgs(Keys.Enter)})
                  End Sub)
        Assert.Equal({"|026-5030-1", "4010-1|"}, GridRows(f.dgDelivery, 2, 3))
        ' Row 1 is the bond paper issued by Issue. Its delete is refused, and both of its PO-1
        ' stock card lines, the delivery and the issue, remain.
        Assert.Equal({"Item cannot be edited or deleted since it is already issued."}, UI.Answer(Sub() Raise(f.dgDelivery, "CellContentClick", 1, 1)))
        Assert.Equal(2L, Db.Scalar("Select count(*) from tbl_stockcard where stock_no = '4010-1' and po_num = 'PO-1' and is_deleted = 0"))
    End Sub

    <Fact>
    Public Sub POSummaryListsSearchesFiltersPagesAndShowsTheItemsOfAPO()
        UI.Fresh()
        TwoDeliveries()
        UI.Answer(Sub() Forms.frmMain.SummaryOfPOIARToolStripMenuItem.PerformClick())
        Dim p = CType(UI.FindForm("frmPODetails"), frmPODetails)
        Assert.Equal({"PO-1|IAR-PO-1", "PO-2|IAR-PO-2"}, GridRows(p.DGList, 2, 5))
        ' A click on column 2 of a row fills the header boxes and the item grid from that PO.
        UI.Run(Sub() Raise(p.DGList, "CellMouseClick", 2, 0))
        Assert.Equal("PO-1|01|ACME TRADING|ADMIN|JUAN CRUZ|IAR-PO-1", UI.Run(Function() String.Join("|", p.txtPO.Text, p.txtFund.Text, p.cbSupplier.Text, p.cbOffice.Text, p.cbOfficer.Text, p.txtIAR.Text)))
        ' The last column is quantity times unit price: 1 × 20000 = 20000 and 10 × 250 = 2500.
        Assert.Equal({"|026-5030-1|LAPTOP|1|20000|20000", "4010-1||BOND PAPER|10|250|2500"}, GridRows(p.dgItems, 0, 1, 2, 6, 7, 8))
        UI.Run(Sub()
                   p.CBList.Text = "P.O. Number"
                   p.txtSearch.Text = "PO-2"
               End Sub)
        ' A search that finds rows shows no message.
        Assert.Empty(UI.Answer(Sub() p.btnSearch.PerformClick()))
        Assert.Equal({"PO-2"}, GridRows(p.DGList, 2))
        Assert.Equal({"No record found related on the entered keyword. Please try again."}, UI.Answer(Sub()
                                                                                                            p.txtSearch.Text = "PO-9"
                                                                                                            p.btnSearch.PerformClick()
                                                                                                        End Sub))
        ' Changing the dates alone refilters the list, with no Search click and no message. PO-1
        ' of Jan 5 falls within Jan 1 to Jan 6, and PO-2 of Jan 10 does not.
        Assert.Empty(UI.Answer(Sub()
                                   p.txtSearch.Text = ""
                                   p.DTFrom.Value = New Date(2026, 1, 1)
                                   p.DTTo.Value = New Date(2026, 1, 6)
                               End Sub))
        Assert.Equal({"PO-1"}, GridRows(p.DGList, 2))
        For i = 3 To 22
            ' Twenty more POs make 22 in all, so a page of 20 leaves two rows for page two.
            Db.Exec("Insert into tbl_po_details (po_num, del_date) values (@p0, '2025-12-01')", "PO-" & i)
        Next
        UI.Run(Sub()
                   p.btnRefresh.PerformClick()
                   p.btnListNext.PerformClick()
               End Sub)
        ' These rows are dated 2025-12-01, before the From date that is still set, so Refresh
        ' lists without the date range. On the last page Next is off, and Prev brings back a full
        ' page of 20.
        Assert.Equal({"PO-21", "PO-22"}, GridRows(p.DGList, 2))
        Assert.False(UI.Run(Function() p.btnListNext.Enabled))
        UI.Run(Sub() p.btnListPrev.PerformClick())
        Assert.Equal(20, GridRows(p.DGList, 2).Length)
    End Sub

    <Fact>
    Public Sub POSummaryEditsADeliveryAndDeletesOnlyAPOWithoutIssuance()
        UI.Fresh()
        TwoDeliveries()
        Issue()
        UI.Answer(Sub() Forms.frmMain.SummaryOfPOIARToolStripMenuItem.PerformClick())
        Dim p = CType(UI.FindForm("frmPODetails"), frmPODetails)
        UI.Run(Sub() Raise(p.DGList, "CellMouseClick", 2, 0))
        ' Column 0 of a row opens that PO for editing in frmNewDelivery, titled with its PO
        ' number.
        UI.Answer(Sub() Raise(p.DGList, "CellMouseClick", 0, 0))
        Dim d = CType(UI.FindForm("frmNewDelivery"), frmNewDelivery)
        Assert.Equal("Edit PO No. PO-1|IAR-PO-1|ACME TRADING", UI.Run(Function() String.Join("|", d.Text, d.txtIAR.Text, d.cbSupplier.Text)))
        Assert.Equal({"|026-5030-1|LAPTOP", "4010-1||BOND PAPER"}, GridRows(d.dgDelivery, 2, 3, 4))
        UI.Run(Sub() d.Close())
        UI.Answer(Sub() Raise(p.DGList, "CellMouseClick", 0, 1))
        Assert.Equal("Edit PO No. PO-2", UI.Run(Function() UI.FindForm("frmNewDelivery").Text))
        UI.Run(Sub() UI.FindForm("frmNewDelivery").Close())
        ' Column 1 deletes, but PO-1 carries the issue made by Issue and is refused.
        Assert.Equal({"You cannot delete this PO details because it has already a issuance record in the system."}, UI.Answer(Sub() Raise(p.DGList, "CellMouseClick", 1, 0)))
        ' PO-2 holds a second line of the same stock and quantity: a later balance loses both.
        Db.Exec("Insert into tbl_stockcard (stock_no, date, qty, bal_qty, po_num, ris) values ('4010-1', '2026-01-10 09:30:00', 5, 17, 'PO-2', null), ('4010-1', '2026-01-12 09:00:00', 3, 14, 'PO-1', 'R-2')")
        Assert.Equal({"Are you sure you want to delete this PO Number?", "PO number PO-2 has been removed."}, UI.Answer(Sub() Raise(p.DGList, "CellMouseClick", 1, 1), "Yes"))
        Assert.Equal({"PO-1"}, GridRows(p.DGList, 2))
        ' The PO is marked deleted and stays in the table.
        Assert.Equal({"PO-1|0", "PO-2|1"}, Rows("Select po_num, is_deleted + 0 from tbl_po_details order by id"))
        ' Ordered by date, each PO-2 line loses its own 5 (12 to 7, 17 to 12) and is marked
        ' deleted. R-2 of Jan 12 loses both, 14 − 5 − 5 = 4, while the lines before Jan 10 keep 10
        ' and 7.
        Assert.Equal({"PO-1|10|0", "2026-01-0000|7|0", "PO-2|7|1", "PO-2|12|1", "R-2|4|0"}, Rows("Select ifnull(ris, po_num), bal_qty, is_deleted + 0 from tbl_stockcard order by date"))
    End Sub

    <Fact>
    Public Sub StockCardShowsBalancesPagesSearchesByDateAndOpensTheDelivery()
        UI.Fresh()
        TwoDeliveries()
        Issue()
        UI.Answer(Sub() Forms.frmMain.StockCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmStockCard"), frmStockCard)
        UI.Run(Sub()
                   ' Choosing the stock number fills the item name, description and unit shown.
                   c.cbStock.SelectedItem = "4010-1"
                   c.DGStockCard.Refresh()
               End Sub)
        Assert.Equal("BOND PAPER|A4 WHITE|REAM", UI.Run(Function() String.Join("|", c.cbItems.Text, c.cbDesc.Text, c.txtUnit.Text)))
        ' Delivery, issue to ADMIN, delivery: the balances run 10, 10 − 3 = 7 and 7 + 5 = 12. A
        ' delivery row is green, and an issue row is light cyan.
        Assert.Equal({"10||10|PO-1", "3|ADMIN|7|2026-01-0000", "5||12|PO-2"}, GridRows(c.DGStockCard, 2, 4, 5, 6))
        Assert.Equal({Drawing.Color.Green, Drawing.Color.LightCyan}, UI.Run(Function() {c.DGStockCard.Rows(0).DefaultCellStyle.BackColor, c.DGStockCard.Rows(1).DefaultCellStyle.BackColor}))
        UI.Run(Sub()
                   ' A From date of Jan 6 drops the Jan 5 delivery, leaving the issue and PO-2.
                   c.DTFrom.Value = New Date(2026, 1, 6)
                   c.DTTo.Value = New Date(2026, 1, 31)
                   c.btnSearch.PerformClick()
               End Sub)
        Assert.Equal({"2026-01-0000", "PO-2"}, GridRows(c.DGStockCard, 6))
        For i = 1 To 20
            ' Twenty lines from Feb 1 to Feb 20 make 23 in all: 20 on page one and 3 on page two.
            ' Refresh drops the Jan 6 From date, since PO-1 of Jan 5 opens page one again.
            Db.Exec("Insert into tbl_stockcard (stock_no, date, qty, bal_qty, ris) values ('4010-1', @p0, 0, 12, 'X')", New Date(2026, 2, i))
        Next
        UI.Run(Sub() c.btnRefresh.PerformClick())
        Assert.Equal(20, GridRows(c.DGStockCard, 6).Length)
        UI.Run(Sub() c.btnNext.PerformClick())
        Assert.Equal(3, GridRows(c.DGStockCard, 6).Length)
        UI.Run(Sub() c.btnPrev.PerformClick())
        Assert.Equal("PO-1", GridRows(c.DGStockCard, 6)(0))
        ' Row 13 of the export is the first line and row 14 the issue: H holds the PO or RIS
        ' number, and G the balance.
        Assert.Equal({"BOND PAPER", "PO-1", "10", "2026-01-0000", "7"}, PropertyData.Cells(PropertyData.Export(c.btnExport), "B8", "H13", "G13", "H14", "G14"))
        ' Double-clicking column 6 of a delivery line opens that PO's delivery, here PO-2 with its
        ' single bond paper line.
        UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 2))
        Dim d = CType(UI.FindForm("frmNewDelivery"), frmNewDelivery)
        Assert.Equal({"4010-1|BOND PAPER"}, GridRows(d.dgDelivery, 2, 4))
        Assert.Equal("Edit PO No. PO-2", UI.Run(Function() d.Text))
    End Sub

    <Fact>
    Public Sub StockCardOpensAnRISWhichSavesItAndANewOneThatLowersTheBalance()
        UI.Fresh()
        TwoDeliveries()
        Issue()
        UI.Answer(Sub() Forms.frmMain.StockCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmStockCard"), frmStockCard)
        UI.Run(Sub() c.cbStock.SelectedItem = "4010-1")
        Dim shown As String = Nothing, opened As String() = Nothing, loaded As String() = Nothing, exported As String() = Nothing, updated As String() = Nothing
        ' Column 6 of row 1, the issue, opens its RIS slip. All the steps after that run inside
        ' the callback while the slip is shown.
        Dim msgs = UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 1),
                             CType(Sub(f As Form)
                                       Dim r = CType(f, frmRIS)
                                       shown = String.Join("|", r.txtRIS.Text, r.txtPO.Text, r.cbOffice.Text, r.txtReceived.Text, r.DTReceived.Value.ToString("yyyy-MM-dd HH:mm"))
                                       opened = GridRows(r.dgRecord, 0, 2, 3, 4)
                                       ' The export's output on Console.Out is taken as the
                                       ' workbook's file path. Console.Out is therefore swapped
                                       ' for a StringWriter around the click and restored after
                                       ' it.
                                       Dim out = Console.Out, printed As New IO.StringWriter
                                       Console.SetOut(printed)
                                       r.btnExport.PerformClick()
                                       Console.SetOut(out)
                                       exported = PropertyData.Cells(New ClosedXML.Excel.XLWorkbook(printed.ToString.Trim).Worksheet(1), "G11", "C12", "C15", "E15", "H15")
                                       r.btnEdit.PerformClick()
                                       PropertyData.Raise(r.dgRecord, "CellMouseClick", 6, 0)
                                       r.dgRecord.Rows(0).Cells("clmQTY").Value = 4
                                       PropertyData.Raise(r.dgRecord, "CellMouseClick", 6, 0)
                                       updated = Rows("Select ifnull(ris, po_num), qty, bal_qty from tbl_stockcard order by date").Append(Db.Scalar("Select qty from tbl_items where stock_no = '4010-1'").ToString).ToArray
                                       r.btnSave.PerformClick()
                                       ' After Save the slip takes a new issue. Jan 8, PO-1 and
                                       ' the receiver load both PO-1 lines, with 6 reams of bond
                                       ' paper and 1 laptop available.
                                       r.DTReceived.Value = New Date(2026, 1, 8, 11, 0, 0)
                                       r.txtPO.SelectedItem = "PO-1"
                                       r.txtReceived.Text = "JUAN CRUZ"
                                       loaded = GridRows(r.dgRecord, 0, 3, 4)
                                       ' The laptop line is removed and 2 reams are issued. Save
                                       ' numbers the slip 2026-01-0001, after 2026-01-0000, and
                                       ' the Jan 8 line leaves 6 − 2 = 4, then 4 + 5 = 9 after
                                       ' PO-2, with the item at 6 − 2 = 4.
                                       r.dgRecord.Rows.RemoveAt(1)
                                       r.dgRecord.Rows(0).Cells("clmQTY").Value = 2
                                       r.btnSave.PerformClick()
                                       r.Close()
                                   End Sub, Action(Of Form)))
        Assert.Equal("2026-01-0000|PO-1|ADMIN|JUAN CRUZ|2026-01-07 10:00", shown)
        Assert.Equal({"4010-1|BOND PAPER, A4 WHITE|7|3"}, opened)
        Assert.Equal({"2026-01-0000", "PO-1 / ACME TRADING", "BOND PAPER, A4 WHITE", "7", "3"}, exported)
        Assert.Equal({"PO-1|10|10", "2026-01-0000|4|6", "PO-2|5|11", "6"}, updated)
        Assert.Equal({"4010-1|6|10", "026-5030-1|1|1"}, loaded)
        Assert.Equal({"Items successfully updated and saved.", "Items successfully updated and saved."}, msgs)
        Assert.Equal({"2026-01-0000|PO-1|JUAN CRUZ", "2026-01-0001|PO-1|JUAN CRUZ"}, Rows("Select ris_no, po, received_by from tbl_ris order by id"))
        Assert.Equal({"PO-1|10|10", "2026-01-0000|4|6", "2026-01-0001|2|4", "PO-2|5|9"}, Rows("Select ifnull(ris, po_num), qty, bal_qty from tbl_stockcard order by date"))
        Assert.Equal(4L, Db.Scalar("Select qty from tbl_items where stock_no = '4010-1'"))
        ' Closed in edit mode with its new row begun, the slip opens again in view mode, and its Edit
        ' shows its line. A change of PO takes the old PO's line off the slip and returns its stock.
        UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 1),
                  CType(Sub(f As Form)
                            Dim r = CType(f, frmRIS)
                            r.btnEdit.PerformClick()
                            ' Row 1 is the grid's new row, so the slip is closed with a new row
                            ' begun.
                            r.dgRecord.CurrentCell = r.dgRecord(5, 1)
                            r.Close()
                        End Sub, Action(Of Form)))
        Dim columns As Integer, changed As String() = Nothing
        UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 1),
                  CType(Sub(f As Form)
                            Dim r = CType(f, frmRIS)
                            ' Read in view mode, before any Edit click.
                            columns = r.dgRecord.ColumnCount
                            r.btnEdit.PerformClick()
                            r.dgRecord.CurrentCell = r.dgRecord(5, 1)
                            ' After two more Edit clicks, the line shown is the slip's own 4010-1
                            ' with its 4.
                            r.btnEdit.PerformClick()
                            r.btnEdit.PerformClick()
                            loaded = GridRows(r.dgRecord, 0, 4)
                            ' OnDropDown is protected, so it is raised by reflection, as opening
                            ' the PO list would raise it. Choosing PO-2 then asks to replace the
                            ' slip's lines, and that question is answered Yes.
                            GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.txtPO, {EventArgs.Empty})
                            r.txtPO.SelectedItem = "PO-2"
                            changed = Rows("Select ifnull(ris, po_num), qty, bal_qty from tbl_stockcard order by date").Append(Db.Scalar("Select qty from tbl_items where stock_no = '4010-1'").ToString).ToArray
                            r.dgRecord.Rows(0).Cells("clmQTY").Value = 1
                            r.btnSave.PerformClick()
                            r.Close()
                        End Sub, Action(Of Form)), "Yes")
        Assert.Equal(6, columns)
        Assert.Equal({"4010-1|4"}, loaded)
        Assert.Equal({"PO-1|10|10", "2026-01-0001|2|8", "PO-2|5|13", "8"}, changed)
        Assert.Equal({"PO-1|10|10", "2026-01-0000|1|9", "2026-01-0001|2|7", "PO-2|5|12"}, Rows("Select ifnull(ris, po_num), qty, bal_qty from tbl_stockcard order by date"))
        Assert.Equal("PO-2", Db.Scalar("Select po from tbl_ris where ris_no = '2026-01-0000'"))
        ' A slip opened after a PO drop-down, or a PO change answered No, on another slip shows its
        ' own PO unasked, and its Save keeps it. A QTY corrected after a refused one exports as issued.
        UI.Run(Sub() c.btnRefresh.PerformClick())
        Dim pos As New List(Of String), zero As String = Nothing
        ' Row 1 is again slip 2026-01-0000, now under PO-2. After a drop-down and a choice of PO-1
        ' answered No, the box is back at PO-2, and Save keeps it there.
        msgs = UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 1),
                         CType(Sub(f As Form)
                                   Dim r = CType(f, frmRIS)
                                   pos.Add(r.txtPO.Text)
                                   r.btnEdit.PerformClick()
                                   GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.txtPO, {EventArgs.Empty})
                                   r.txtPO.SelectedItem = "PO-1"
                                   pos.Add(r.txtPO.Text)
                                   r.btnSave.PerformClick()
                                   r.Close()
                               End Sub, Action(Of Form)), "No")
        ' Row 2 is slip 2026-01-0001, which shows its own PO-1.
        msgs.AddRange(UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 2),
                                CType(Sub(f As Form)
                                          Dim r = CType(f, frmRIS)
                                          pos.Add(r.txtPO.Text)
                                          r.btnEdit.PerformClick()
                                          PropertyData.Raise(r.dgRecord, "CellMouseClick", 6, 0)
                                          ' Each value is typed into the quantity cell through the
                                          ' editing control, as a user would type it. 0 and 500
                                          ' are each refused with a message, the available column
                                          ' still reads 7 after the 0, and 3 is accepted.
                                          For Each qty In {"0", "500", "3"}
                                              r.dgRecord.CurrentCell = r.dgRecord(4, 0)
                                              r.dgRecord.BeginEdit(True)
                                              r.dgRecord.EditingControl.Text = qty
                                              r.dgRecord.EndEdit()
                                              If qty = "0" Then zero = r.dgRecord.Rows(0).Cells(3).Value.ToString
                                          Next
                                          PropertyData.Raise(r.dgRecord, "CellMouseClick", 6, 0)
                                          Dim out = Console.Out, printed As New IO.StringWriter
                                          Console.SetOut(printed)
                                          r.btnExport.PerformClick()
                                          Console.SetOut(out)
                                          exported = PropertyData.Cells(New ClosedXML.Excel.XLWorkbook(printed.ToString.Trim).Worksheet(1), "E15", "F15", "G15", "H15")
                                          r.Close()
                                      End Sub, Action(Of Form))))
        Assert.Equal({"PO-2", "PO-2", "PO-1"}, pos)
        Assert.Equal({"Are you sure you want to change the PO number under this RIS number? Supplies and properties under this RIS number will be removed and replaced. Do you want to continue?", "Items successfully updated and saved.", "Value not valid. You cannot change value to 0.", "Value not valid. Entered value will result negative value in available quantity."}, msgs)
        Assert.Equal("7", zero)
        Assert.Equal({"2026-01-0000|PO-2", "2026-01-0001|PO-1"}, Rows("Select ris_no, po from tbl_ris order by id"))
        Assert.Equal({"6", "x", "", "3"}, exported)
        ' A slip typed into the RIS box of another is the one whose line a QTY edit reads.
        Dim typed As String = Nothing
        ' Row 2 opens slip 2026-01-0001. Typing 2026-01-0000 into its RIS box and then losing
        ' focus loads that slip instead; OnLostFocus is protected, so it is raised by reflection.
        UI.Answer(Sub() Raise(c.DGStockCard, "CellDoubleClick", 6, 2),
                  CType(Sub(f As Form)
                            Dim r = CType(f, frmRIS)
                            r.txtRIS.Text = "2026-01-0000"
                            GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.txtRIS, {EventArgs.Empty})
                            r.btnEdit.PerformClick()
                            r.dgRecord.CurrentCell = r.dgRecord(4, 0)
                            r.dgRecord.BeginEdit(True)
                            r.dgRecord.EditingControl.Text = "2"
                            r.dgRecord.EndEdit()
                            typed = r.dgRecord.Rows(0).Cells(3).Value.ToString
                            r.Close()
                        End Sub, Action(Of Form)))
        ' That slip's line holds 1, so a QTY of 2 takes one more, and the available column reads
        ' the item's quantity less 1.
        Assert.Equal((CLng(Db.Scalar("Select qty from tbl_items where stock_no = '4010-1'")) - 1).ToString, typed)
    End Sub

    <Fact>
    Public Sub InventoryListShowsSuppliesAndPropertyAndSearchesThem()
        UI.Fresh()
        Seed()
        ' Two supply lines and two property lines; the stapler line of 2 gets two property
        ' numbers.
        Dim f = Deliver("PO-1", 5, Sub(s)
                                       AddItem(s, "BOND PAPER", "A4 WHITE", "REAM", "OFFICE SUPPLIES", "10", "250")
                                       AddItem(s, "BALLPEN", "BLACK", "PC", "OFFICE SUPPLIES", "20", "10")
                                       AddItem(s, "LAPTOP", "CORE I5", "UNIT", "OFFICE EQUIPMENT", "1", "20000", "SN-1")
                                       AddItem(s, "STAPLER", "HEAVY DUTY", "PC", "OFFICE EQUIPMENT", "2", "500", "BLUE")
                                   End Sub)
        UI.Run(Sub() f.Close())
        UI.Answer(Sub() Forms.frmMain.SuppliesAndPPEInventoryListToolStripMenuItem.PerformClick())
        Dim l = CType(UI.FindForm("frmStock"), frmStock)
        ' The list opens on supplies only, showing the quantity, stock number and item, one row
        ' for each.
        Assert.Equal({"10|4010-1|BOND PAPER", "20|4010-2|BALLPEN"}, GridRows(l.dgStock, 0, 2, 3))
        ' The export lists the rows from row 8 on with a running number in A: 1 with 10 and BOND
        ' PAPER, then 2 with BALLPEN.
        Assert.Equal({"1", "10", "BOND PAPER", "2", "BALLPEN"}, PropertyData.Cells(PropertyData.Export(l.btnExport), "A8", "B8", "E8", "A9", "E9"))
        UI.Run(Sub()
                   ' Matches the bond paper, and the stapler, which is a property.
                   l.txtSearch.Text = "ER"
                   l.btnSearch.PerformClick()
               End Sub)
        Assert.Equal({"4010-1"}, GridRows(l.dgStock, 2))
        ' The PPE view lists one row per property number, so the stapler appears twice, each at
        ' its unit price of 500.00.
        UI.Run(Sub() l.cbType.SelectedItem = "Property, Plant and Equipments")
        Assert.Equal({"026-5030-1|LAPTOP|20000.00", "SPO26-5030-1|STAPLER|500.00", "SPO26-5030-2|STAPLER|500.00"}, GridRows(l.dgStock, 2, 3, 6))
        Assert.Equal({"026-5030-1", "LAPTOP", "SPO26-5030-2"}, PropertyData.Cells(PropertyData.Export(l.btnExport), "D8", "E8", "D10"))
        UI.Run(Sub()
                   ' The search runs within the PPE view still chosen and matches both staplers.
                   l.txtSearch.Text = "STAPLER"
                   l.btnSearch.PerformClick()
               End Sub)
        Assert.Equal({"SPO26-5030-1", "SPO26-5030-2"}, GridRows(l.dgStock, 2))
        UI.Run(Sub() l.Close())
        ' NotifyIcon1_Click is private, so it is called by reflection with no sender. With the
        ' list closed, it opens frmStock again, titled Supplies/PPE Inventory.
        UI.Run(Sub() GetType(frmMain).GetMethod("NotifyIcon1_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmMain, {Nothing, EventArgs.Empty}))
        Assert.Equal("Supplies/PPE Inventory", UI.Run(Function() UI.FindForm("frmStock").Text))
    End Sub
End Class
