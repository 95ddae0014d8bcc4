Imports SupplyOffice_IS

Public Class IssuanceTests
    ''' <summary>
    ''' Expected RIS, PAR and ICS numbers begin with the month of the run, such as 2025-03.
    ''' </summary>
    Private Shared ReadOnly Month As String = Date.Now.ToString("yyyy-MM")

    ''' <summary>
    ''' A delivery under PO-1 written by the class methods that the delivery form's item dialog
    ''' calls (frmNewStocks.btnSave): two supplies (10 reams, 5 boxes), a laptop at 45,000 and a
    ''' chair at 1,200.
    ''' </summary>
    Private Sub Deliver()
        ' The delivery is dated the day before, so it comes before every issuance the tests save.
        Dim Day As String = Date.Now.AddDays(-1).ToString("yyyy-MM-dd HH:mm:ss")
        UI.Run(Sub()
                   Dim Stock As New clsStock
                   Dim Prop As New clsProperty
                   Call New clsPO().SaveNewPODetails("PO-1", Day, "ACME Trading", "Juan Dela Cruz", "Registrar", "Fund 101", "admin", "IAR-1", "OR-1", "")
                   ' Ten reams at 250 make 2,500 on the stock card. The five boxes of ballpens at
                   ' 100 make 500.
                   Stock.SaveItem("S-001", "Bond Paper", "A4", "ream", "5", "Office Supplies", "SO", "10", "", "PO-1", "", "2500")
                   Stock.SaveStockCard("S-001", "10", "250", "", "admin", "2500", Day, "PO-1", "", False)
                   Stock.SaveItem("S-002", "Ballpen", "Black", "box", "1", "Office Supplies", "SO", "5", "", "PO-1", "", "500")
                   Stock.SaveStockCard("S-002", "5", "100", "", "admin", "500", Day, "PO-1", "", False)
                   ' The two properties differ in amount, 45,000 and 1,200. The issuance form puts
                   ' the laptop on the PAR grid and the chair on the ICS grid.
                   Prop.SaveNewProperty("Laptop", "Core i5", "ICT Equipment", "LAP-0001", "", "1", "unit", Day, "14 inch", 45000, "PO-1", "", "Fund 101", "")
                   Prop.SaveNewProperty("Chair", "Monobloc", "Furniture", "CHR-0001", "", "1", "pc", Day, "White", 1200, "PO-1", "", "Fund 101", "")
               End Sub)
    End Sub

    Private Function OpenIssuance() As frmIssuance
        UI.Answer(Sub() Forms.frmMain.SupplyAndPropertyIssuanceToolStripMenuItem.PerformClick())
        Return CType(UI.FindForm("frmIssuance"), frmIssuance)
    End Function

    ''' <summary>Picks PO-1, issues 4 reams and 2 boxes, the laptop (PAR) and the chair (ICS).</summary>
    Private Function IssuePO1(f As frmIssuance, Optional Reams As Integer = 4, Optional Receiver As String = "Maria Santos") As List(Of String)
        ' Row 0 of dgRecord is S-001 and row 1 is S-002, in stock-number order. dgICS row 0 is the
        ' chair, whose useful life is set here.
        Return UI.Answer(Sub()
                             f.cbPO.SelectedItem = "PO-1"
                             f.dgRecord.Rows(0).Cells("clmQTY").Value = Reams
                             f.dgRecord.Rows(1).Cells("clmQTY").Value = 2
                             f.dgICS.Rows(0).Cells("clmICSLife").Value = "5 years"
                             f.cbReceived.Text = Receiver
                             f.btnSave.PerformClick()
                         End Sub)
    End Function

    Private Shared Sub ClickCell(Grid As DataGridView, Column As Integer, Row As Integer)
        ' The current cell is set before the click is raised, so a handler reading CurrentCell
        ' sees the same cell a real click would.
        Grid.CurrentCell = Grid(Column, Row)
        PropertyData.Raise(Grid, "CellContentClick", Column, Row)
    End Sub

    <Fact>
    Public Sub NewIssuanceWritesRISStockCardAndPropertyTransfers()
        UI.Fresh()
        Deliver()
        ' A delivery of property only, which writes no stock card line.
        UI.Run(Sub()
                   ' PO-2 has only a printer and no supplies, yet it is listed and its PAR grid
                   ' fills.
                   Call New clsPO().SaveNewPODetails("PO-2", Date.Now.ToString("yyyy-MM-dd"), "ACME Trading", "Juan Dela Cruz", "Registrar", "Fund 101", "admin", "IAR-2", "OR-2", "")
                   Call New clsProperty().SaveNewProperty("Printer", "Laser", "ICT Equipment", "PRN-0001", "", "1", "unit", Date.Now.ToString("yyyy-MM-dd"), "Mono", 20000, "PO-2", "", "Fund 101", "")
               End Sub)
        Dim f = OpenIssuance()
        ' The slip was opened a minute before it is saved.
        UI.Run(Sub() f.DTReceived.Value = Date.Now.AddMinutes(-1))
        Assert.Equal({"PO-1", "PO-2"}, UI.Run(Function() f.cbPO.Items.Cast(Of String).ToArray()))
        UI.Run(Sub() f.cbPO.SelectedItem = "PO-2")
        Assert.Equal("PRN-0001", UI.Run(Function() f.dgPAR.Rows(0).Cells(5).Value))
        UI.Run(Sub() f.cbPO.SelectedItem = "PO-1")
        ' Cell 1 holds the stock number and cell 4 the quantity delivered and not yet issued.
        Assert.Equal({"S-001|10", "S-002|5"}, UI.Run(Function() f.dgRecord.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & "|" & r.Cells(4).Value).ToArray()))
        Assert.Equal("LAP-0001", UI.Run(Function() f.dgPAR.Rows(0).Cells(5).Value))
        Assert.Equal("CHR-0001", UI.Run(Function() f.dgICS.Rows(0).Cells(5).Value))
        Assert.Equal("Registrar", UI.Run(Function() f.txtOffice.Text))

        ' The first RIS of the month is numbered 0000.
        Assert.Equal({"Items successfully saved under RIS No. " & Month & "-0000."}, IssuePO1(f))
        Assert.Equal("Registrar|Maria Santos|admin", Db.Query("Select concat(office, '|', received_by, '|', issued_by) from tbl_ris where ris_no = @p0", Month & "-0000").Rows(0)(0))
        ' Four of the 10 reams leave a balance of 6, and 2 of the 5 boxes leave 3.
        Assert.Equal({"S-001 4 6", "S-002 2 3"}, Db.Query("Select concat_ws(' ', stock_no, qty, bal_qty) from tbl_stockcard where ris = @p0 order by stock_no", Month & "-0000").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal(6, CInt(Db.Scalar("Select qty from tbl_items where stock_no = 'S-001'")))
        ' The receiver's initials MS follow PAR- or ICS- and the month, and the two slips are
        ' numbered 1 and 2. Only the ICS item gets the typed life span. The laptop's trailing
        ' space shows an empty life span, not NULL.
        Assert.Equal({"CHR-0001 ICS-" & Month & "-MS2 5 years", "LAP-0001 PAR-" & Month & "-MS1 "},
                     Db.Query("Select concat_ws(' ', t.property_no, t.par_no, p.life_span) from tbl_transfer t join tbl_property p on p.property_no = t.property_no where t.ris_no = @p0 order by 1", Month & "-0000").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        ' After a save the next RIS number is shown and the grid is cleared for a new slip.
        Assert.Equal(Month & "-0001", UI.Run(Function() f.txtRIS.Text))
        Assert.Equal(0, UI.Run(Function() f.dgRecord.RowCount))
        ' A second RIS from the same window starts from the current time, after the first.
        UI.Answer(Sub()
                      f.cbPO.SelectedItem = "PO-1"
                      f.dgRecord.Rows(0).Cells("clmQTY").Value = 4
                      f.dgRecord.Rows(0).Cells("clmRemarks").Value = "Dean's"
                      f.cbReceived.Text = "Maria Santos"
                      f.btnSave.PerformClick()
                  End Sub)
        ' The second RIS takes 4 from the balance of 6, leaving 2. The apostrophe in the remark is
        ' stored unchanged.
        Assert.Equal({"S-001 4 2 Dean's"}, Db.Query("Select concat_ws(' ', stock_no, qty, bal_qty, remarks) from tbl_stockcard where ris = @p0", Month & "-0001").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())

        ' The stock card and the property card show the issuance.
        UI.Answer(Sub() Forms.frmMain.StockCardToolStripMenuItem1.PerformClick())
        Dim card = CType(UI.FindForm("frmStockCard"), frmStockCard)
        UI.Answer(Sub() card.cbStock.SelectedItem = "S-001")
        Assert.Contains("4|6|" & Month & "-0000", UI.Run(Function() card.DGStockCard.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("clmQTY").Value & "|" & r.Cells("clmBalQty").Value & "|" & r.Cells("clmRISNo").Value).ToList()))
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim pcard = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        UI.Answer(Sub() pcard.cbProperty.SelectedItem = "LAP-0001")
        ' The laptop's property card shows the PAR number given at issuance in its reference
        ' column.
        Assert.Equal("PAR-" & Month & "-MS1", UI.Run(Function() pcard.DGPropertyCard.Rows(0).Cells("Reference/ PAR No.").Value))
    End Sub

    <Fact>
    Public Sub OverBalanceAndEmptyReceiverAreRefused()
        UI.Fresh()
        Deliver()
        Dim f = OpenIssuance()
        ' Eleven reams is more than the 10 available, so the save is refused.
        Assert.Equal({"Value not valid. Entered value will result negative value in available quantity."}, IssuePO1(f, Reams:=11))
        ' An empty receiver is refused too. The counts below show neither attempt wrote an RIS, a
        ' stock card line or a change to the item quantity.
        Assert.Equal({"Please fill up the form properly before saving it."}, IssuePO1(f, Receiver:=""))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_ris"))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_stockcard where ris is not null"))
        Assert.Equal(10, CInt(Db.Scalar("Select qty from tbl_items where stock_no = 'S-001'")))
    End Sub

    <Fact>
    Public Sub EditIssuanceFromSummaryChangesQuantityAndRemovesLines()
        UI.Fresh()
        Deliver()
        IssuePO1(OpenIssuance())
        UI.Answer(Sub() Forms.frmMain.SummaryOfRISToolStripMenuItem.PerformClick())
        Dim s = CType(UI.FindForm("frmSummaryRIS"), frmSummaryRIS)
        ' Clicking column 0 of the first row is confirmed with "Yes" and opens the issuance form
        ' in edit mode, filled from the saved RIS.
        Dim shown = UI.Answer(Sub() ClickCell(s.DGSummary, 0, 0), "Yes",
                              New Action(Of Form)(Sub(form)
                                  Dim f = CType(form, frmIssuance)
                                  Assert.Equal("Edit Issuance Details", f.lblTitle.Text)
                                  Assert.Equal("Maria Santos", f.cbReceived.Text)
                                  f.dgRecord.Rows(0).Cells("clmQTY").Value = 7
                                  f.dgRecord.Rows.RemoveAt(1)
                                  f.dgICS.Rows.RemoveAt(0)
                                  f.btnSave.PerformClick()
                              End Sub))
        Assert.Equal("Issuance details successfully updated.", shown.Last())
        ' Raising reams from 4 to 7 leaves 10 − 7 = 3 on the line and on the item.
        Assert.Equal({"S-001 7 3"}, Db.Query("Select concat_ws(' ', stock_no, qty, bal_qty) from tbl_stockcard where ris = @p0", Month & "-0000").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        Assert.Equal(3, CInt(Db.Scalar("Select qty from tbl_items where stock_no = 'S-001'")))
        ' The removed ballpen line gives its 2 boxes back, restoring 5.
        Assert.Equal(5, CInt(Db.Scalar("Select qty from tbl_items where stock_no = 'S-002'")))
        Assert.Equal({"LAP-0001"}, Db.Query("Select property_no from tbl_transfer where ris_no = @p0", Month & "-0000").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        ' The removed chair loses its transfer, and its par_no is cleared to NULL.
        Assert.True(IsDBNull(Db.Scalar("Select par_no from tbl_property where property_no = 'CHR-0001'")))
    End Sub

    <Fact>
    Public Sub SummaryOfRISListsSearchesFiltersPagesShowsAndDeletes()
        UI.Fresh()
        Deliver()
        IssuePO1(OpenIssuance())
        ' The 20 older slips all fall in January 2020 under the Library office. With the current
        ' slip they make 21 rows, one more than a page of 20.
        For i = 1 To 20
            Db.Exec("Insert into tbl_ris (ris_no, date, po, office) values (@p0, '2020-01-15 09:00:00', 'PO-0', 'Library')", "2020-01-" & i.ToString("0000"))
            Db.Exec("Insert into tbl_stockcard (ris, stock_no, qty, date) values (@p0, 'S-002', 1, '2020-01-15 09:00:00')", "2020-01-" & i.ToString("0000"))
        Next
        UI.Answer(Sub() Forms.frmMain.SummaryOfRISToolStripMenuItem.PerformClick())
        Dim s = CType(UI.FindForm("frmSummaryRIS"), frmSummaryRIS)
        Dim RISList = Function() UI.Run(Function() s.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString).ToArray())
        Assert.Equal(20, RISList().Length)
        UI.Run(Sub() s.btnListNext.PerformClick())
        Assert.Single(RISList())
        UI.Run(Sub() s.btnListPrev.PerformClick())

        ' A To date after the From date lists the RIS with stock card lines in the range, 20 a page.
        UI.Run(Sub()
                   ' This range covers only today's RIS. The 2020 slips fall outside it.
                   s.DTFrom.Value = Date.Now.AddDays(-3)
                   s.DTTo.Value = Date.Now.AddDays(1)
               End Sub)
        Assert.Equal({Month & "-0000"}, RISList())
        UI.Run(Sub()
                   s.DTFrom.Value = New Date(2019, 1, 1)
                   s.DTTo.Value = Date.Now.AddDays(2)
               End Sub)
        Assert.Equal(20, RISList().Length)
        UI.Run(Sub() s.btnListNext.PerformClick())
        Assert.Single(RISList())
        UI.Run(Sub() s.btnListPrev.PerformClick())
        Assert.Equal(20, RISList().Length)

        UI.Run(Sub()
                   ' Only the current slip is for Registrar. The older ones are Library.
                   s.txtSearch.Text = "Registrar"
                   s.Button1.PerformClick()
               End Sub)
        Assert.Equal({Month & "-0000"}, RISList())
        ' The search keeps to the date range, on a To change and on a click.
        UI.Run(Sub() s.DTTo.Value = Date.Now.AddDays(-1))
        Assert.Empty(RISList())
        UI.Run(Sub() s.Button1.PerformClick())
        Assert.Empty(RISList())
        UI.Run(Sub() s.DTTo.Value = Date.Now.AddDays(2))
        ' A second click on the RIS No., after a line of its details was picked, loads them again.
        For Each i In {1, 2}
            UI.Run(Sub()
                       ClickCell(s.DGSummary, 2, 0)
                       s.dgRISDetails.CurrentCell = s.dgRISDetails(3, 1)
                   End Sub)
        Next
        Assert.Equal({"CHR-0001", "LAP-0001", "S-001", "S-002"}, UI.Run(Function() s.dgRISDetails.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString).OrderBy(Function(x) x).ToArray()))

        ' Column 1 is the delete cell. After "Yes" the RIS, its stock card lines and its transfers
        ' are removed, and the 4 reams go back to the item.
        Dim shown = UI.Answer(Sub() ClickCell(s.DGSummary, 1, 0), "Yes")
        Assert.Equal("RIS details successfully deleted.", shown.Last())
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_ris where ris_no = @p0", Month & "-0000"))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_stockcard where ris = @p0", Month & "-0000"))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_transfer"))
        Assert.Equal(10, CInt(Db.Scalar("Select qty from tbl_items where stock_no = 'S-001'")))
        ' The delivery's line, before the RIS, keeps its balance.
        Assert.Equal(10, CInt(Db.Scalar("Select bal_qty from tbl_stockcard where stock_no = 'S-001' and ris is null")))
        ' Removing the current slip leaves the 20 older ones, one full page.
        Assert.Equal(20, RISList().Length)
    End Sub

    <Fact>
    Public Sub DeletingAnRISWhoseDetailsAreNotShownReturnsItsLines()
        UI.Fresh()
        Deliver()
        Dim f = OpenIssuance()
        ' The first slip is dated an hour back, so the second, dated now, follows it in time.
        UI.Run(Sub() f.DTReceived.Value = Date.Now.AddHours(-1))
        IssuePO1(f)
        ' A second RIS of 3 reams, an hour after the first.
        UI.Answer(Sub()
                      f.DTReceived.Value = Date.Now
                      f.cbPO.SelectedItem = "PO-1"
                      f.dgRecord.Rows(0).Cells("clmQTY").Value = 3
                      f.cbReceived.Text = "Maria Santos"
                      f.btnSave.PerformClick()
                  End Sub)
        ' Twenty more lines on the first slip, past the details grid's page of 20.
        For i = 1 To 20
            ' Each X item starts at 0 and gets one line of qty 1 on the first RIS. That makes 22
            ' lines, more than the details grid's page of 20.
            Db.Exec("Insert into tbl_items (stock_no, items, description, unit, qty) values (@p0, 'Folder', @p0, 'pc', 0)", "X-" & i)
            Db.Exec("Insert into tbl_stockcard (ris, stock_no, qty, date, bal_qty, remarks) select ris_no, @p0, 1, date, 0, '' from tbl_ris where ris_no = @p1", "X-" & i, Month & "-0000")
        Next
        UI.Answer(Sub() Forms.frmMain.SummaryOfRISToolStripMenuItem.PerformClick())
        Dim s = CType(UI.FindForm("frmSummaryRIS"), frmSummaryRIS)
        ' The first slip is deleted without its details being shown.
        Assert.Equal("RIS details successfully deleted.", UI.Answer(Sub() ClickCell(s.DGSummary, 1, 0), "Yes").Last())
        ' All 20 X lines are returned, one unit each, including those past the first page.
        Assert.Equal(20, CInt(Db.Scalar("Select sum(qty) from tbl_items where stock_no like 'X-%'")))
        ' The reams go 10 − 4 − 3 = 3, and the returned 4 make 7. The boxes go 5 − 2 = 3, and the
        ' returned 2 make 5.
        Assert.Equal({"S-001 7", "S-002 5"}, Db.Query("Select concat_ws(' ', stock_no, qty) from tbl_items where stock_no like 'S-%' order by stock_no").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToArray())
        ' The second RIS's balance was 3 when saved. Without the first slip's 4 it becomes 7.
        Assert.Equal(7, CInt(Db.Scalar("Select bal_qty from tbl_stockcard where ris = @p0", Month & "-0001")))
    End Sub
End Class
