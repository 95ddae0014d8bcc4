Imports System.Reflection
Imports SupplyOffice_IS

''' <summary>
''' Property delivered and issued as the program's own save paths write it: the PO and property
''' rows as frmNewDelivery's save (clsPO.SaveNewPODetails, clsProperty.SaveNewProperty) leaves
''' them, then the issue through clsProperty.SavePAR (frmPAR's save).
''' </summary>
Module PropertyData
    ''' <summary>
    ''' Property numbers shared by the tests: Setup issues the laptop under a PAR number and the
    ''' chair under an ICS number, and later checks tell the two apart by that prefix.
    ''' </summary>
    Public Const Laptop As String = "124-0601-1"
    Public Const Chair As String = "SPO24-0602-1"

    ''' <summary>
    ''' Builds the common starting state: a fresh UI session, two employees, purchase order PO-1
    ''' dated 2024-01-10 with fund cluster 101, both items delivered under it, and both issued to
    ''' Juan Dela Cruz on 2024-02-01. Tests rely on these dates. For example, a transfer dated
    ''' 2024-01-15 falls before the issue and is refused.
    ''' </summary>
    Sub Setup()
        UI.Fresh()
        Db.Exec("Insert into tbl_emp (id_number, emp_name, designation, office, is_deleted) values ('1', 'Juan Dela Cruz', 'Clerk', 'Accounting', 0), ('2', 'Maria Santos', 'Registrar', 'Registrar', 0)")
        Db.Exec("Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, req_office, req_officer, edited_by, iar_num, or_num, is_online) values ('PO-1', '2024-01-10', '101', 'ACME', 'Accounting', 'Juan Dela Cruz', 'admin', 'IAR-1', 'OR-1', 1)")
        Deliver(Laptop, "Laptop", "Core i7", 45000)
        Deliver(Chair, "Chair", "Swivel", 3000)
        Issue(Laptop, "PAR-2024-02-JDC1", 45000)
        Issue(Chair, "ICS-2024-02-JDC1", 3000)
    End Sub

    ''' <summary>
    ''' Writes the property row directly with quantity 1, additional description SN-1 and PO-1, so
    ''' descriptions read back as "desc, SN-1" (for example "Core i7, SN-1"). The amount is stored
    ''' as given, and callers that need several units change qty afterwards.
    ''' </summary>
    Sub Deliver(no As String, ppe As String, desc As String, amount As Integer)
        Db.Exec("Insert into tbl_property (property_no, is_deleted, ppe, `desc`, add_desc, pro_type, date_acq, unit, qty, amount, stock_no, po_num, remarks, edited_by, fund_cluster, is_online)
                 values (@p0, 0, @p1, @p2, 'SN-1', 'Office Equipment', '2024-01-10', 'unit', 1, @p3, '', 'PO-1', '', 'admin', '101', 0)", no, ppe, desc, amount)
    End Sub

    ''' <summary>
    ''' Runs clsProperty.SavePAR on the UI thread, always for Juan Dela Cruz in Accounting at
    ''' 2024-02-01 09:00 with quantity 1. The receipt number passed in is what later PAR/ICS
    ''' lookups, cards and exports show.
    ''' </summary>
    Sub Issue(no As String, par As String, amount As Integer)
        UI.Run(Sub() Call New clsProperty().SavePAR("101", no, "Juan Dela Cruz", "2024-02-01 09:00:00", amount, 1, "Accounting", par, "5 years", "admin", ""))
    End Sub

    ''' <summary>Raises a grid's protected cell event (CellContentClick, CellDoubleClick) as a click does.
    ''' CellMouseClick comes, as in Mono's grid, from a mouse click in the middle of the cell, which
    ''' then reads the clicked cell again and raises CellContentClick on its content.</summary>
    Sub Raise(grid As DataGridView, eventName As String, col As Integer, row As Integer)
        ' The cell's centre becomes the mouse position for CellMouseClick, so the cell has to be
        ' on screen; a cell that is not displayed gives an empty rectangle.
        Dim cell = grid.GetCellDisplayRectangle(col, row, False)
        Dim args As EventArgs = If(eventName = "CellMouseClick", New MouseEventArgs(MouseButtons.Left, 1, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2, 0), New DataGridViewCellEventArgs(col, row))
        ' Handlers are named On plus the event, except that a cell mouse click goes through the
        ' grid's OnMouseClick, hence the rename. The lookup also matches the argument type, so
        ' "CellEndEdit" finds OnCellEndEdit(DataGridViewCellEventArgs) and "CellMouseClick" finds
        ' OnMouseClick(MouseEventArgs).
        GetType(DataGridView).GetMethod("On" & eventName.Replace("CellMouse", "Mouse"), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType}, Nothing).Invoke(grid, {args})
    End Sub

    Function RowOf(grid As DataGridView, col As Integer, value As String) As Integer
        ' Matches on FormattedValue, the text the grid displays. First throws when no row matches,
        ' which fails the calling test at that point.
        Return UI.Run(Function() grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).FormattedValue) = value).Index)
    End Function

    ''' <summary>File > Property Accountability Transfer, filled as a user does; returns the messages.</summary>
    Function Transfer(fromOfficer As String, toOfficer As String, day As Date, ParamArray properties() As String) As List(Of String)
        ' The click itself yields only messages, so the opened transfer form is found afterwards
        ' by its name.
        UI.Answer(Sub() Forms.frmMain.PropertyAccountabilityTransferToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmPropertyTransfer"), frmPropertyTransfer)
        ' The from-officer is set before rows are added, so the property column can offer what
        ' that officer holds. Every transfer made here is a reassignment with the same reason.
        UI.Run(Sub()
                   f.txtFromOfficer.Text = fromOfficer
                   For Each p In properties
                       f.dgTransfer.Rows(f.dgTransfer.Rows.Add()).Cells("clmPropertyNo").Value = p
                   Next
                   f.txtToOfficer.Text = toOfficer
                   f.checkboxReass.Checked = True
                   f.txtReason.Text = "Moved to another office"
                   f.dtDate.Value = day
               End Sub)
        ' The caller gets the messages save shows. A transfer dated before the issue returns its
        ' refusal here and leaves no PTR behind.
        Dim shown = UI.Answer(Sub() f.btnSave.PerformClick())
        ' The form is closed on the UI thread so the next menu click starts from a new form.
        UI.Run(Sub() f.Close())
        Return shown
    End Function

    ''' <summary>Clicks an export button; returns the cells of the workbook that the Excel stand-in saved, from the path it prints.</summary>
    Function Export(button As Button) As ClosedXML.Excel.IXLWorksheet
        ' The workbook's path arrives only as printed text, so console output is captured while
        ' the button runs. Finally restores the original writer even if the click throws.
        Dim out = Console.Out, printed As New IO.StringWriter
        Console.SetOut(printed)
        Try
            UI.Answer(Sub() button.PerformClick())
        Finally
            Console.SetOut(out)
        End Try
        ' The trimmed output is read as a single path, so any other text printed during the click
        ' would make the load fail.
        Return New ClosedXML.Excel.XLWorkbook(printed.ToString.Trim).Worksheet(1)
    End Function

    Function Cells(sheet As ClosedXML.Excel.IXLWorksheet, ParamArray addresses() As String) As String()
        ' GetString gives a cell's text and an empty string for a blank cell; the tests use that
        ' to check where a list stops, such as "A9" being empty.
        Return addresses.Select(Function(a) sheet.Cell(a).GetString()).ToArray()
    End Function
End Module

''' <summary>
''' Every test starts from PropertyData.Setup, drives forms through menus, buttons and raised grid
''' events, and checks both the screen and the tables.
''' </summary>
Public Class PropertyTests
    <Fact>
    Public Sub TransferMovesPropertyToTheNewOfficerUnderANewPTR()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.PropertyAccountabilityTransferToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmPropertyTransfer"), frmPropertyTransfer)
        UI.Run(Sub() f.txtFromOfficer.Text = "Juan Dela Cruz")
        ' Setting the from-officer fills the property column's choices with the two items Juan
        ' Dela Cruz holds after Setup.
        Assert.Equal({Laptop, Chair}, UI.Run(Function() f.clmPropertyNo.Items.Cast(Of String).ToArray()))
        UI.Run(Sub()
                   f.dgTransfer.Rows(f.dgTransfer.Rows.Add()).Cells("clmPropertyNo").Value = Laptop
                   ' The second row is given only a description; the form resolves it back to the
                   ' chair's property number, which the next check reads.
                   f.dgTransfer.Rows(f.dgTransfer.Rows.Add()).Cells("clmDesc").Value = "Chair, Swivel, SN-1"
                   f.txtToOfficer.Text = "Maria Santos"
                   f.checkboxDonation.Checked = True
                   f.txtReason.Text = "Dean's request"
                   f.dtDate.Value = #3/5/2024#
               End Sub)
        ' A picked property's total comes from its stored amount with two decimals, so 45000 shows
        ' as 45000.00.
        Assert.Equal("45000.00", UI.Run(Function() f.dgTransfer.Rows(0).Cells("clmTotal").Value))
        Assert.Equal(Chair, UI.Run(Function() f.dgTransfer.Rows(1).Cells("clmPropertyNo").Value))
        ' The laptop lands in the PAR grid and the chair in the ICS grid. The transfer grid counts
        ' one less than RowCount because of its blank new row.
        Assert.Equal({1, 1, 2}, UI.Run(Function() {f.dgPAR.RowCount, f.dgICS.RowCount, f.dgTransfer.RowCount - 1}))
        ' The receiver's office is looked up in tbl_emp, where Maria Santos is in Registrar.
        Assert.Equal("Registrar", UI.Run(Function() f.txtOffice.Text))

        Dim shown = UI.Answer(Sub() f.btnSave.PerformClick())
        ' PTR numbers run year-month-sequence, so the first PTR dated March 2024 is 2024-03-1.
        Assert.Contains("PTR No. 2024-03-1.", shown.Single())
        Dim rows = Db.Query("Select property_no, from_officer, issued_by, transfer_type, par_no, office, reason from tbl_transfer where ptr_no = '2024-03-1' order by property_no")
        Assert.Equal(2, rows.Rows.Count)
        ' from_officer holds the new holder and issued_by the previous one. The new receipt keeps
        ' its type prefix and takes the transfer's year-month plus the receiver's initials and a
        ' counter: PAR-2024-03-MS1 for the laptop and, below, ICS-2024-03-MS1 for the chair.
        Assert.Equal({Laptop, "Maria Santos", "Juan Dela Cruz", "Donation", "PAR-2024-03-MS1", "Registrar", "Dean's request"}, rows.Rows(0).ItemArray.Select(Function(o) o.ToString))
        Assert.Equal("ICS-2024-03-MS1", rows.Rows(1)("par_no"))
    End Sub

    <Fact>
    Public Sub CurrentHolderIsTheLastReceiverAndTransferBeforeIssueIsRefused()
        PropertyData.Setup()
        ' January 15 comes before the February 1 issue, so save is refused and no tbl_transfer row
        ' gets a PTR number.
        Dim refused = PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #1/15/2024#, Laptop)
        Assert.Contains("Property cannot be transfer before the date it was issued", refused.First())
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_transfer where ptr_no is not null"))

        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        ' The current holder is the from_officer of the one row whose to_officer is null. Issue,
        ' transfer and transfer back give the laptop three rows, and the untouched chair keeps its
        ' Setup holder.
        Dim holder = "Select from_officer from tbl_transfer where property_no = @p0 and to_officer is null"
        Assert.Equal("Maria Santos", Db.Scalar(holder, Laptop))
        Assert.Equal("Juan Dela Cruz", Db.Scalar(holder, Chair))
        PropertyData.Transfer("Maria Santos", "Juan Dela Cruz", #4/1/2024#, Laptop)
        Assert.Equal("Juan Dela Cruz", Db.Scalar(holder, Laptop))
        Assert.Equal(3L, Db.Scalar("Select count(*) from tbl_transfer where property_no = @p0", Laptop))
    End Sub

    <Fact>
    Public Sub PTRNumbersCountUpWithinTheMonth()
        PropertyData.Setup()
        For i = 1 To 10
            ' Ten March PTRs already exist, 2024-03-1 through 2024-03-10.
            Db.Exec("Insert into tbl_transfer (property_no, ptr_no, date) values ('X', @p0, '2024-03-02')", "2024-03-" & i)
        Next
        ' The expected 11 means the sequence is taken as a number. Compared as text, 2024-03-9
        ' would rank above 2024-03-10 and give 10. A date in a new month starts again at 1.
        Assert.Equal("2024-03-11", UI.Run(Function() New clsProperty().NewPTR("2024-03-20 10:00:00")))
        Assert.Equal("2024-04-1", UI.Run(Function() New clsProperty().NewPTR("2024-04-01 10:00:00")))
    End Sub
    <Fact>
    Public Sub PropertyCardShowsHistoryAndOpensTransfer()
        PropertyData.Setup()
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        ' Choosing the item name narrows the description list to that item's "desc, add_desc"
        ' entries.
        UI.Run(Sub() c.cbItems.SelectedItem = "Laptop")
        Assert.Equal({"Core i7, SN-1"}, UI.Run(Function() c.cbDesc.Items.Cast(Of String).ToArray()))
        UI.Answer(Sub() c.cbDesc.SelectedIndex = 0)
        Dim cell = Function(col As Integer, row As Integer) UI.Run(Function() CStr(c.DGPropertyCard.Rows(row).Cells(col).FormattedValue))
        Assert.Equal(2, UI.Run(Function() c.DGPropertyCard.RowCount))
        ' Each card row is one holding: columns 4 and 5 are receiver and next holder. Juan Dela
        ' Cruz passed the laptop to Maria Santos, and the open second row has no next holder yet.
        Assert.Equal({"Juan Dela Cruz", "Maria Santos", "Maria Santos", ""}, {cell(4, 0), cell(5, 0), cell(4, 1), cell(5, 1)})
        Assert.Equal({Laptop, "Laptop", "Core i7, SN-1", "101"}, UI.Run(Function() {c.cbProperty.Text, c.cbItems.Text, c.cbDesc.Text, c.TxtFund.Text}))
        Assert.False(UI.Run(Function() c.btnRelease.Enabled))
        UI.Run(Sub() c.btnRefresh.PerformClick())
        ' Refresh reloads the same two rows.
        Assert.Equal({"Juan Dela Cruz", "Maria Santos", "Maria Santos", ""}, {cell(4, 0), cell(5, 0), cell(4, 1), cell(5, 1)})

        UI.Run(Sub()
                   c.DTFrom.Value = #3/1/2024#
                   c.DTTo.Value = #3/31/2024#
                   c.btnSearch.PerformClick()
               End Sub)
        ' The March range leaves only the transfer row, whose column 8 holds its PTR number.
        Assert.Equal({"1", "2024-03-1"}, {UI.Run(Function() CStr(c.DGPropertyCard.RowCount)), cell(8, 0)})

        Dim held As String() = Nothing
        ' The transfer button opens the transfer form for the card's current holder, with the
        ' card's property already on its first row. The handler reads the form, then closes it.
        UI.Answer(Sub() c.BtnTransfer.PerformClick(),
                  New Action(Of Form)(Sub(form)
                                          Dim t = CType(form, frmPropertyTransfer)
                                          held = {t.txtFromOfficer.Text, CStr(t.dgTransfer.Rows(0).Cells("clmPropertyNo").Value), CStr(t.dgPAR.RowCount)}
                                          t.Close()
                                      End Sub))
        Assert.Equal({"Maria Santos", Laptop, "1"}, held)
        ' Double-clicking the PTR cell opens the same form titled for an update and loaded with
        ' that transfer's officers, type and new receipt number.
        UI.Answer(Sub() PropertyData.Raise(c.DGPropertyCard, "CellDoubleClick", 8, 0),
                  New Action(Of Form)(Sub(form)
                                          Dim t = CType(form, frmPropertyTransfer)
                                          held = {t.Text, t.txtFromOfficer.Text, t.txtToOfficer.Text, CStr(t.checkboxReass.Checked), t.txtPAR.Text}
                                          t.Close()
                                      End Sub))
        Assert.Equal({"Update Transfer Details", "Juan Dela Cruz", "Maria Santos", "True", "PAR-2024-03-MS1"}, held)
    End Sub
    <Fact>
    Public Sub PTRListSearchViewEditDelete()
        PropertyData.Setup()
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/6/2024#, Chair)
        UI.Answer(Sub() Forms.frmMain.PropertyTransferReportToolStripMenuItem.PerformClick())
        Dim p = CType(UI.FindForm("frmPTR"), frmPTR)
        ' Two transfers on different days each got their own PTR, 2024-03-1 and 2024-03-2, and the
        ' summary has one row per PTR.
        Assert.Equal(2, UI.Run(Function() p.dgSummary.RowCount))
        UI.Run(Sub()
                   p.txtSearch.Text = "2024-03-2"
                   p.btnSearch.PerformClick()
               End Sub)
        Assert.Equal(1, UI.Run(Function() p.dgSummary.RowCount))
        UI.Run(Sub() p.txtSearch.Text = "nobody")
        ' A keyword with no match shows exactly this one message.
        Assert.Equal({"No record found related on the entered keyword. Please try again."}, UI.Answer(Sub() p.btnSearch.PerformClick()))
        UI.Run(Sub()
                   p.txtSearch.Text = ""
                   ' Only the dates change and no search button is pressed, yet from March 6 the
                   ' chair's PTR heads the list.
                   p.DTFrom.Value = #3/6/2024#
                   p.DTTo.Value = #3/31/2024#
               End Sub)
        Assert.Equal("2024-03-2", UI.Run(Function() CStr(p.dgSummary.Rows(0).Cells(1).Value)))

        ' A property with no additional description is shown and edited all the same.
        Db.Exec("Update tbl_property set add_desc = NULL where property_no = @p0", Chair)
        ' Clicking the PTR cell loads that transfer into the report form's own officer fields and
        ' grid.
        UI.Run(Sub() PropertyData.Raise(p.dgSummary, "CellContentClick", 1, 0))
        Assert.Equal({"Maria Santos", "Juan Dela Cruz", "1"}, UI.Run(Function() {p.txtToOfficer.Text, p.txtFromOfficer.Text, CStr(p.dgTransfer.RowCount)}))
        ' Edit opens the transfer form. The handler switches the type to relocation and saves, and
        ' the PTR number stays 2024-03-2.
        Dim shown = UI.Answer(Sub() p.btnEdit.PerformClick(),
                              New Action(Of Form)(Sub(form)
                                                      Dim t = CType(form, frmPropertyTransfer)
                                                      t.checkboxReloc.Checked = True
                                                      t.txtReason.Text = "Office moved"
                                                      t.btnSave.PerformClick()
                                                  End Sub))
        Assert.Contains("PTR No. 2024-03-2.", shown.Single())
        ' The edit keeps the holder and the fund cluster 101 alongside the new type and reason.
        Assert.Equal({"Relocation", "Office moved", "Maria Santos", "101"}, Db.Query("Select transfer_type, reason, from_officer, fund_cluster from tbl_transfer where ptr_no = '2024-03-2'").Rows(0).ItemArray.Select(Function(o) o.ToString))
        Assert.Equal("Maria Santos", Db.Scalar("Select from_officer from tbl_transfer where property_no = @p0 and to_officer is null", Chair))

        ' The click on column 0 follows the text the cell holds, so it is set to Delete before the
        ' confirmed click below.
        UI.Run(Sub() p.dgSummary.Rows(0).Cells(0).Value = "Delete")
        UI.Answer(Sub() PropertyData.Raise(p.dgSummary, "CellContentClick", 0, 0), "Yes")
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_transfer where ptr_no = '2024-03-2'"))
        ' Deleting the PTR undoes it: the chair's open row is Juan Dela Cruz's again, and
        ' tbl_property's par_no is back to the ICS it was issued under.
        Assert.Equal("Juan Dela Cruz", Db.Scalar("Select from_officer from tbl_transfer where property_no = @p0 and to_officer is null", Chair))
        Assert.Equal("ICS-2024-02-JDC1", Db.Scalar("Select par_no from tbl_property where property_no = @p0", Chair))
    End Sub
    <Fact>
    Public Sub NewPARIsSavedUnderItsNumber()
        PropertyData.Setup()
        PropertyData.Deliver("124-0601-2", "Printer", "Laser", 20000)
        PropertyData.Deliver("124-0601-3", "Desk", "Steel", 6000)
        ' With qty 2 the stored 6000 is the total, so the grid later shows a unit price of 3000
        ' and a total of 6000.00.
        Db.Exec("Update tbl_property set qty = 2 where property_no = '124-0601-3'")
        UI.Answer(Sub() Forms.frmMain.PropertyAcknowledgementReceiptToolStripMenuItem1.PerformClick())
        Dim f = CType(UI.FindForm("frmPAR"), frmPAR)
        ' The receiver is typed and a property number picked on the grid's first row.
        Dim fill = Sub(receiver As String, propertyNo As String) UI.Run(Sub()
                                                                            f.cbRecName.Text = receiver
                                                                            f.dgProperty.Rows.Add()
                                                                            ' The property cell is made current and then given
                                                                            ' its end-edit event, as typing into it by hand
                                                                            ' would leave it.
                                                                            f.dgProperty.CurrentCell = f.dgProperty.Rows(0).Cells(4)
                                                                            f.dgProperty.Rows(0).Cells(4).Value = propertyNo
                                                                            PropertyData.Raise(f.dgProperty, "CellEndEdit", 4, 0)
                                                                        End Sub)
        fill("Maria Santos", "124-0601-2")
        UI.Run(Sub() f.cbRecDes.Text = "Registrar")
        ' The picked number fills the PPE name and the fund cluster from the property row.
        Assert.Equal({"Printer", "101"}, UI.Run(Function() {CStr(f.dgProperty.Rows(0).Cells("clmPPE").Value), f.txtFund.Text}))
        Assert.Equal({"New Property Acknowledgement Receipt saved under Mr./Ms./Mrs. Maria Santos."}, UI.Answer(Sub() f.btnSave.PerformClick()))
        ' The receipt number is the current year-month followed by the receiver's initials and a
        ' counter, so the expectation is built from the date the test runs: MS1 for Maria Santos.
        Assert.Equal({"Maria Santos", Date.Now.ToString("yyyy-MM-") & "MS1", "101"}, Db.Query("Select from_officer, par_no, fund_cluster from tbl_transfer where property_no = '124-0601-2'").Rows(0).ItemArray.Select(Function(o) o.ToString))

        ' A property's amount is the total of its units, and a receiver typed with a trailing space
        ' still gives the initials.
        fill("Juan Dela Cruz ", "124-0601-3")
        ' The unit price divides the amount by the quantity: 6000 over 2 units gives 3000, with
        ' the total kept at 6000.00.
        Assert.Equal({"3000", "6000.00"}, UI.Run(Function() {CStr(f.dgProperty.Rows(0).Cells("clmUnitPrice").Value), CStr(f.dgProperty.Rows(0).Cells("clmTotal").Value)}))
        UI.Answer(Sub() f.btnSave.PerformClick())
        Assert.Equal({Date.Now.ToString("yyyy-MM-") & "JDC1", "6000.00"}, Db.Query("Select par_no, total_cost from tbl_transfer where property_no = '124-0601-3'").Rows(0).ItemArray.Select(Function(o) o.ToString))
    End Sub

    <Fact>
    Public Sub CardOpensAnICSBelow15000AndSavesItsEdit()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        UI.Answer(Sub() c.cbProperty.SelectedItem = Chair)
        Dim title As String = Nothing, offered As String() = Nothing
        ' Double-clicking the chair's card row opens the receipt form titled ICS Details and
        ' offering only the chair. Saving with a new issuer updates issued_by on the existing
        ' transfer row.
        Dim shown = UI.Answer(Sub() PropertyData.Raise(c.DGPropertyCard, "CellDoubleClick", 1, 0),
                              New Action(Of Form)(Sub(form)
                                                      Dim r = CType(form, frmPAR)
                                                      title = r.Text & " " & r.dgProperty.Rows(0).Cells("clmPropertyNo").Value & " " & r.dgProperty.Rows(0).Cells("clmDesc").Value
                                                      offered = r.clmPropertyNo.Items.Cast(Of String).Distinct().ToArray()
                                                      r.cbIssName.Text = "Maria Santos"
                                                      r.btnSave.PerformClick()
                                                      r.Close()
                                                  End Sub))
        Assert.Equal("ICS Details " & Chair & " Swivel, SN-1", title)
        Assert.Equal({Chair}, offered)
        Assert.Equal({"ICS details successfully updated"}, shown)
        Assert.Equal("Maria Santos", Db.Scalar("Select issued_by from tbl_transfer where property_no = @p0", Chair))
    End Sub

    <Fact>
    Public Sub SummaryOfPARListsReceiptsAndTheirItems()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.SummaryOfPARToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmSummaryPAR"), frmSummaryPAR)
        ' One row per receipt: Setup's PAR and ICS.
        Assert.Equal(2, UI.Run(Function() f.DGList.RowCount))
        ' Column 3 holds the receipt number; clicking it lists that receipt's items and its
        ' receiver.
        UI.Run(Sub() PropertyData.Raise(f.DGList, "CellMouseClick", 3, PropertyData.RowOf(f.DGList, 3, "ICS-2024-02-JDC1")))
        Assert.Equal({"Juan Dela Cruz", "1", Chair}, UI.Run(Function() {f.lblName.Text, CStr(f.DGSummary.RowCount), CStr(f.DGSummary.Rows(0).Cells("Property Number").Value)}))
    End Sub

    <Fact>
    Public Sub AccountabilityListsOfficersAndWhatEachHolds()
        PropertyData.Setup()
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        UI.Answer(Sub() Forms.frmMain.SummaryOfAccountabilityToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmAccountability"), frmAccountability)
        ' One row per holding officer: after the transfer, Juan Dela Cruz keeps the chair and
        ' Maria Santos the laptop.
        Assert.Equal(2, UI.Run(Function() f.DGList.RowCount))
        UI.Run(Sub() PropertyData.Raise(f.DGList, "CellContentClick", 0, PropertyData.RowOf(f.DGList, 0, "Maria Santos")))
        Assert.Equal({"1", Laptop}, UI.Run(Function() {CStr(f.DGSummary.RowCount), CStr(f.DGSummary.Rows(0).Cells("Property Number").Value)}))
    End Sub

    <Fact>
    Public Sub AcknowledgementReceiptsAreNumberedSavedEditedClaimedAndDeleted()
        PropertyData.Setup()
        PropertyData.Deliver("124-0601-2", "Printer", "Laser", 20000)
        ' A second PAR item for Juan Dela Cruz, so the first receipt below can list three items.
        PropertyData.Issue("124-0601-2", "PAR-2024-02-JDC2", 20000)
        ' AR numbers use the current month, so expected numbers are built from today's date.
        Dim month = Date.Today.ToString("yyyy-MM-")
        For Each no In {1, 2}
            UI.Answer(Sub() Forms.frmMain.AcknowledgementReceiptToolStripMenuItem.PerformClick())
            Dim a = CType(UI.FindForm("frmAcknowledgementReceipt"), frmAcknowledgementReceipt)
            ' A new form already shows the next AR number: month plus 1, then plus 2 once the
            ' first receipt is saved.
            Assert.Equal(month & no, UI.Run(Function() a.lblARNo.Text))
            UI.Run(Sub()
                       ' The return date stays in the current month and never equals today: day 1,
                       ' or day 2 when today is the 1st.
                       a.DateReturned.Value = New Date(Date.Today.Year, Date.Today.Month, If(Date.Today.Day = 1, 2, 1))
                       a.CBOfficer.SelectedItem = "Juan Dela Cruz"
                       a.CBOffice.Text = "Accounting"
                       a.txtReason.Text = "Returned"
                       For Each p In If(no = 1, {Laptop, "124-0601-2", Chair}, {Chair})
                           Dim r = a.dgList.Rows.Add()
                           a.dgList.Rows(r).Cells("clmPropertyNo").Value = p
                           ' A mouse click on the number's cell follows each typed number, as
                           ' picking it by hand would, so the row gets filled.
                           PropertyData.Raise(a.dgList, "CellMouseClick", a.clmPropertyNo.Index, r)
                       Next
                       ' On the first receipt, a click on column 0 of the third row (the chair)
                       ' drops it. The count of three saved items below shows this, being two here
                       ' plus one on the second receipt.
                       If no = 1 Then PropertyData.Raise(a.dgList, "CellMouseClick", 0, 2)
                       ' A description edit while a listed row has no description yet
                       If no = 2 Then a.dgList.Rows.Add() : PropertyData.Raise(a.dgList, "CellEndEdit", a.clmDesc.Index, 0)
                   End Sub)
            ' The grid edits leave the AR number unchanged.
            Assert.Equal(month & no, UI.Run(Function() a.lblARNo.Text))
            Assert.Equal({"Record saved."}, UI.Answer(Sub() a.btnSave.PerformClick()))
            UI.Run(Sub() a.Close())
        Next
        Assert.Equal(3L, Db.Scalar("Select count(*) from tbl_aritems"))
        ' The first saved item is the laptop, with its receipt number and fund cluster.
        Assert.Equal({month & "1", Laptop, "101"}, Db.Query("Select ar_no, pro_no, fund_cluster from tbl_aritems order by id").Rows(0).ItemArray.Select(Function(o) o.ToString))

        UI.Answer(Sub() Forms.frmMain.SummaryOfAcknowledmentReceiptToolStripMenuItem.PerformClick())
        Dim s = CType(UI.FindForm("frmSummaryofAR"), frmSummaryofAR)
        Assert.Equal(2, UI.Run(Function() s.DGList.RowCount))
        ' Column 2 of the summary holds the AR number.
        Dim row = PropertyData.RowOf(s.DGList, 2, month & "1")
        Dim items As String() = Nothing
        ' A click on column 0 opens the receipt for editing, its items shown as Pending. Saving
        ' there changes the reason and keeps the items.
        UI.Answer(Sub() PropertyData.Raise(s.DGList, "CellMouseClick", 0, row),
                  New Action(Of Form)(Sub(form)
                                          Dim a = CType(form, frmAcknowledgementReceipt)
                                          items = {a.Text, CStr(a.dgList.Rows(0).Cells("clmPropertyNo").Value), CStr(a.dgList.Rows(0).Cells("clmStatus").Value)}
                                          a.txtReason.Text = "Damaged"
                                          a.btnSave.PerformClick()
                                          a.Close()
                                      End Sub))
        Assert.Equal({"Edit AR Details", Laptop, "Pending"}, items)
        Assert.Equal("Damaged", Db.Scalar("Select reason from tbl_ardetails where ar_no = @p0", month & "1"))
        Assert.Equal(Laptop, Db.Scalar("Select pro_no from tbl_aritems where ar_no = @p0 and is_deleted = 0", month & "1"))

        ' A click on column 2 selects the receipt and lists its items in DGItems.
        UI.Run(Sub() PropertyData.Raise(s.DGList, "CellMouseClick", 2, PropertyData.RowOf(s.DGList, 2, month & "1")))
        ' A confirmed click on the first item marks it claimed: ordered by property number, the
        ' laptop's status is 1 and the printer's 0, and the receipt stays open.
        UI.Answer(Sub() PropertyData.Raise(s.DGItems, "CellMouseClick", 0, 0), "Yes")
        Assert.Equal("1,0", Db.Scalar("Select group_concat(status order by pro_no) from tbl_aritems where ar_no = @p0 and is_deleted = 0", month & "1"))
        Assert.False(CBool(Db.Scalar("Select status from tbl_ardetails where ar_no = @p0", month & "1")))
        ' The receipt's own status turns true only after this second confirmed click.
        UI.Answer(Sub() PropertyData.Raise(s.DGItems, "CellMouseClick", 0, 0), "Yes")
        Assert.True(CBool(Db.Scalar("Select status from tbl_ardetails where ar_no = @p0", month & "1")))
        ' Column 1 on the second receipt's row, confirmed, flags it deleted rather than removing
        ' it.
        UI.Answer(Sub() PropertyData.Raise(s.DGList, "CellMouseClick", 1, PropertyData.RowOf(s.DGList, 2, month & "2")), "Yes")
        Assert.True(CBool(Db.Scalar("Select is_deleted from tbl_ardetails where ar_no = @p0", month & "2")))
    End Sub
    <Fact>
    Public Sub CardEditSavesThePPEAndKeepsItsPurchaseOrder()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        ' Choosing the chair first makes the laptop a real change of selection, whatever was
        ' selected before, so its card loads.
        UI.Answer(Sub() c.cbProperty.SelectedItem = Chair)
        UI.Answer(Sub() c.cbProperty.SelectedItem = Laptop)
        ' Saved without picking an employee, the card keeps its holder.
        Dim shown = UI.Answer(Sub() c.btnEdit.PerformClick(),
                              New Action(Of Form)(Sub(form)
                                                      CType(form, frmNewPropertyCard).btnSave.PerformClick()
                                                      form.Close()
                                                  End Sub), "Yes")
        ' The last message is the update notice, and with no employee picked the laptop's holder
        ' is still Juan Dela Cruz.
        Assert.Equal({"Property/Plant/Equipment successfully updated.", "Juan Dela Cruz"}, {shown.Last(), Db.Scalar("Select from_officer from tbl_transfer where property_no = @p0", Laptop)})
        shown = UI.Answer(Sub() c.btnEdit.PerformClick(),
                              New Action(Of Form)(Sub(form)
                                                      Dim n = CType(form, frmNewPropertyCard)
                                                      n.txtAddDesc.Text = "SN-9"
                                                      n.CBIssuedTo.SelectedItem = "Maria Santos"
                                                      n.btnSave.PerformClick()
                                                      n.Close()
                                                  End Sub), "Yes")
        Assert.Equal("Property/Plant/Equipment successfully updated.", shown.Last())
        ' The edit replaces the additional description but keeps the acquisition date and the
        ' purchase order.
        Assert.Equal({"SN-9", "2024-01-10", "PO-1"}, Db.Query("Select add_desc, date_format(date_acq, '%Y-%m-%d'), po_num from tbl_property where property_no = @p0", Laptop).Rows(0).ItemArray.Select(Function(o) o.ToString))
        Dim details As String() = Nothing
        ' Details opens the same card form with save hidden, showing the supplier of the
        ' property's purchase order.
        UI.Answer(Sub() c.btnDetails.PerformClick(),
                  New Action(Of Form)(Sub(form)
                                          Dim n = CType(form, frmNewPropertyCard)
                                          details = {n.txtAddDesc.Text, n.cbSupplier.Text, CStr(n.btnSave.Visible)}
                                          n.Close()
                                      End Sub))
        Assert.Equal({"SN-9", "ACME", "False"}, details)
        ' Selecting away and back reloads the laptop's card after the edits.
        UI.Answer(Sub() c.cbProperty.SelectedItem = Chair)
        UI.Answer(Sub() c.cbProperty.SelectedItem = Laptop)
        ' Row 8 of the export is the first holding, with its receipt number and holder (now Maria
        ' Santos after the edit). Row 9 is empty because there is only one holding.
        Assert.Equal({"PAR-2024-02-JDC1", "Maria Santos", ""}, PropertyData.Cells(PropertyData.Export(c.btnExport), "B8", "E8", "A9"))
    End Sub

    <Fact>
    Public Sub OldInventoryIsIssuedOnlyToAChosenEmployee()
        PropertyData.Setup()
        PropertyData.Deliver("124-0601-3", "Desk", "Wooden", 8000)
        ' An empty po_num makes the desk old inventory, and for it the transfer button opens the
        ' issue form used below.
        Db.Exec("Update tbl_property set po_num = '' where property_no = '124-0601-3'")
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        UI.Answer(Sub() c.cbProperty.SelectedItem = "124-0601-3")
        Dim shown = UI.Answer(Sub() c.BtnTransfer.PerformClick(),
                              New Action(Of Form)(Sub(form)
                                                      Dim i = CType(form, frmIssueOldInventory)
                                                      ' The first save, with no employee chosen, is
                                                      ' refused; the second, with one chosen, goes
                                                      ' through.
                                                      i.btnSave.PerformClick()
                                                      i.CBIssuedTo.SelectedItem = "Juan Dela Cruz"
                                                      i.CBOffice.Text = "Accounting"
                                                      i.btnSave.PerformClick()
                                                      i.Close()
                                                  End Sub))
        Assert.Equal({"Please select an employee.", "Property Details successfully updated."}, shown)
        Dim details As String() = Nothing
        UI.Answer(Sub() c.btnDetails.PerformClick(),
                  New Action(Of Form)(Sub(form)
                                          Dim n = CType(form, frmNewPropertyCard)
                                          details = {n.CBProperty.Text, n.CBIssuedTo.Text, n.CBOffice.Text}
                                          n.Close()
                                      End Sub))
        ' Details reads back the item, employee and office that the issue saved.
        Assert.Equal({"Desk", "Juan Dela Cruz", "Accounting"}, details)
    End Sub

    <Fact>
    Public Sub PropertyCardExportHoldsTheCard()
        PropertyData.Setup()
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim c = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        UI.Answer(Sub() c.cbProperty.SelectedItem = Laptop)
        Dim sheet = PropertyData.Export(c.btnExport)
        ' The header holds fund cluster, item, description and property number. Holdings start on
        ' row 8: the Setup issue to Juan Dela Cruz, passed to Maria Santos, then her line under
        ' PAR-2024-03-MS1. A10 stays empty after the last one.
        Assert.Equal({"101", "Laptop", "Core i7, SN-1", Laptop, "PAR-2024-02-JDC1", "Juan Dela Cruz", "Maria Santos", "PAR-2024-03-MS1", "Maria Santos", ""},
                     PropertyData.Cells(sheet, "I3", "C4", "C5", "I4", "B8", "E8", "F8", "B9", "E9", "A10"))
    End Sub

    <Fact>
    Public Sub SummaryOfPARSearchAndExportWriteTheItems()
        PropertyData.Setup()
        UI.Answer(Sub() Forms.frmMain.SummaryOfPARToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmSummaryPAR"), frmSummaryPAR)
        UI.Run(Sub()
                   f.txtSearch.Text = "ICS"
                   ' Button1 runs the keyword search, and "ICS" leaves only the chair's receipt.
                   f.Button1.PerformClick()
               End Sub)
        Assert.Equal(1, UI.Run(Function() f.DGList.RowCount))
        UI.Run(Sub() PropertyData.Raise(f.DGList, "CellMouseClick", 3, 0))
        Dim sheet = PropertyData.Export(f.btnExport)
        ' The ICS slip carries its heading, its number and receiver lower on the sheet, and row 8
        ' for its one item: quantity, description, property number and amount. Row 9 is empty.
        Assert.Equal({"INVENTORY CUSTODIAN SLIP", "ICS-2024-02-JDC1", "Juan Dela Cruz", "1", "Chair, Swivel, SN-1", Chair, "3000", ""},
                     PropertyData.Cells(sheet, "A1", "H36", "A31", "A8", "C8", "F8", "I8", "A9"))
    End Sub

    <Fact>
    Public Sub AccountabilityExportListsWhatTheOfficerHolds()
        PropertyData.Setup()
        PropertyData.Transfer("Juan Dela Cruz", "Maria Santos", #3/5/2024#, Laptop)
        ' Remarks go on the laptop's open row, which the export is expected to show.
        Db.Exec("Update tbl_transfer set remarks = 'For repair' where property_no = @p0 and to_officer is null", Laptop)
        UI.Answer(Sub() Forms.frmMain.SummaryOfAccountabilityToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmAccountability"), frmAccountability)
        UI.Run(Sub() PropertyData.Raise(f.DGList, "CellContentClick", 0, PropertyData.RowOf(f.DGList, 0, "Juan Dela Cruz")))
        ' Juan Dela Cruz is selected first and Maria Santos second, and the export holds only
        ' Maria Santos, the last one selected.
        UI.Run(Sub() PropertyData.Raise(f.DGList, "CellContentClick", 0, PropertyData.RowOf(f.DGList, 0, "Maria Santos")))
        Dim sheet = PropertyData.Export(f.btnExport)
        ' The heading names the officer. Row 9 has the laptop with its new receipt number, office
        ' and remarks, and row 10 is empty.
        Assert.Equal({"MR/MS/MRS. Maria Santos", Laptop, "PAR-2024-03-MS1", "Registrar", "For repair", ""}, PropertyData.Cells(sheet, "D3", "E9", "F9", "K9", "L9", "E10"))
    End Sub

    <Fact>
    Public Sub SummaryOfARSearchDateFilterAndExport()
        PropertyData.Setup()
        UI.Run(Sub()
                   Dim p As New clsProperty
                   p.SaveARDetails("2024-06-1", "Returned", "2024-06-03", "Accounting", "Juan Dela Cruz", "admin")
                   p.SaveARItems("2024-06-1", Laptop, "101")
                   ' Ten more items take the receipt past its ten item rows.
                   For i = 1 To 10
                       PropertyData.Deliver("P-" & i.ToString("00"), "Stool", "Wooden", 500)
                       ' Each stool is issued under Setup's ICS number, so the receipt's items
                       ' span one PAR and one ICS.
                       PropertyData.Issue("P-" & i.ToString("00"), "ICS-2024-02-JDC1", 500)
                       p.SaveARItems("2024-06-1", "P-" & i.ToString("00"), "101")
                   Next
                   p.SaveARDetails("2024-07-2", "Damaged", "2024-07-10", "Registrar", "Maria Santos", "admin")
                   p.SaveARItems("2024-07-2", Chair, "101")
               End Sub)
        UI.Answer(Sub() Forms.frmMain.SummaryOfAcknowledmentReceiptToolStripMenuItem.PerformClick())
        Dim s = CType(UI.FindForm("frmSummaryofAR"), frmSummaryofAR)
        ' Column 2 of the list holds the AR number; the lambda joins the listed numbers into one
        ' string for comparison.
        Dim listed = Function() UI.Run(Function() String.Join(",", s.DGList.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value)))
        UI.Run(Sub()
                   s.txtSearch.Text = "Maria"
                   s.btnSearch.PerformClick()
               End Sub)
        ' Searching "Maria" matches the receipt's officer and leaves only 2024-07-2.
        Assert.Equal("2024-07-2", listed())
        UI.Run(Sub() s.txtSearch.Text = "nobody")
        UI.Answer(Sub() s.btnSearch.PerformClick())
        ' After the failed search shows its message, refresh brings both receipts back.
        UI.Answer(Sub() s.btnRefresh.PerformClick())
        Assert.Equal(2, UI.Run(Function() s.DGList.RowCount))
        UI.Run(Sub()
                   s.txtSearch.Text = ""
                   s.DTFrom.Value = #6/1/2024#
                   s.DTTo.Value = #6/30/2024#
               End Sub)
        ' A June range alone, with an empty search box, keeps only 2024-06-1.
        Assert.Equal("2024-06-1", listed())
        UI.Run(Sub() PropertyData.Raise(s.DGList, "CellMouseClick", 2, 0))
        Dim sheet = PropertyData.Export(s.btnExport)
        ' The receipt appears twice on the sheet, the second copy 26 rows below the first. The
        ' eleven items run from row 7 (33) to row 17 (43), the laptop first and P-10 last. Next
        ' come the receipt numbers, each shown once although ten stools share one ICS, then the
        ' reason and the officer.
        Assert.Equal({Laptop, "Laptop, Core i7, SN-1", "P-10", "PAR-2024-02-JDC1, ICS-2024-02-JDC1", "Returned", "Juan Dela Cruz", "AR No.:", Laptop, "P-10", "PAR-2024-02-JDC1, ICS-2024-02-JDC1", "Juan Dela Cruz"},
                     PropertyData.Cells(sheet, "J7", "D7", "J17", "D18", "D20", "G23", "H31", "J33", "J43", "D44", "G49"))
    End Sub
End Class
