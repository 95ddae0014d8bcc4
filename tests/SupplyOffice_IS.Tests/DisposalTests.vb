Imports SupplyOffice_IS

''' <summary>RLSDDP (report of lost, stolen, damaged or destroyed property), IIRUP and the physical-count reports.</summary>
Public Class DisposalTests

    ''' <summary>A delivered property (the rows the delivery save writes) issued to the officer
    ''' through clsProperty.SavePAR, as the issuance does.</summary>
    Private Sub Issued(propNo As String, amount As Integer, officer As String, par As String, Optional fund As String = "101", Optional type As String = "Office Equipment")
        Db.Exec("Insert into tbl_po_details (po_num, del_date, fund_cluster, supplier, is_online) Select @p0, '2024-05-02', @p1, 'ACME', 1 from dual
                 where not exists (Select po_num from tbl_po_details where po_num = @p0)", "PO-" & fund, fund)
        Db.Exec("Insert into tbl_property (property_no, is_deleted, ppe, `desc`, add_desc, pro_type, date_acq, unit, qty, amount, stock_no, po_num, remarks, edited_by, fund_cluster, is_online)
                 Values (@p0, 0, 'Chair', @p0, 'wooden', @p1, '2024-05-02', 'unit', 1, @p2, '', @p3, '', 'admin', @p4, 0)", propNo, type, amount, "PO-" & fund, fund)
        UI.Run(Sub() Call New clsProperty().SavePAR(fund, propNo, officer, "2024-05-03 00:00:00", amount, 1, "Accounting", par, "5", "admin", "2024-05-0001"))
    End Sub

    ''' <summary>
    ''' Each listed property is issued to Ana Cruz under PAR 2024-05-AC1 at 20,000. All of them then
    ''' go on one report: one header save, then one item save per property, in the order given.
    ''' </summary>
    Private Sub Disposed(rlsddp As String, ParamArray props() As String)
        For Each p In props
            Issued(p, 20000, "Ana Cruz", "2024-05-AC1")
        Next
        UI.Run(Sub()
                   Dim u As New clsUnserviceableProp
                   ' The report's circumstances are "Lost in " plus its number. The
                   ' unserviceable-report test later reads this text back to tell the two reports
                   ' apart.
                   u.SaveRLSDDP(rlsddp, "Ana Cruz", "Accounting", "2024-05-AC1", "2024-06-01", 0, "", "2024-06-01", "Lost in " & rlsddp, "Lost")
                   For Each p In props
                       u.SaveItemsRLSDDP(rlsddp, p)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub ReportSavesTheChosenItemsAndTheyLeaveTheOfficersLists()
        UI.Fresh()
        Issued("P-1", 20000, "Juan Dela Cruz", "2024-05-JDC1")
        Issued("P-2", 18000, "Juan Dela Cruz", "2024-05-JDC1")
        Issued("P-3", 16000, "Juan Dela Cruz", "2024-05-JDC1")
        UI.Answer(Sub() Forms.frmMain.RLSSDPToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmReportOnLSDDP"), frmReportOnLSDDP)
        ' The June date and the officer's initials give the label "2024-06-JDC1". The row count of
        ' 4 is the three PAR items plus the grid's new row.
        Dim no = UI.Run(Function()
                            f.DTSubmitted.Value = New Date(2024, 6, 10)
                            f.cbAccountable.SelectedIndex = f.cbAccountable.Items.IndexOf("Juan Dela Cruz")
                            f.cbPAR.SelectedIndex = 0
                            Return f.lblRLSDDP.Text & "|" & f.DGProperty.RowCount
                        End Function)
        Assert.Equal("2024-06-JDC1|4", no)
        ' Lost and No are ticked but the circumstances box is empty, so the save is refused. The
        ' count that follows shows that no header row was written.
        Assert.Equal({"Please fill up the form properly. Textboxes with ""***"" must be filled up."}, UI.Answer(Sub()
                                                                                                                    f.checkboxLost.Checked = True
                                                                                                                    f.checkboxNo.Checked = True
                                                                                                                    f.btnSave.PerformClick()
                                                                                                                End Sub))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_rlsddp"))
        Dim shown = UI.Answer(Sub()
                                  ' Column 0 of row 2 is the Remove cell, shown as "Remove" in the
                                  ' property-card test. Clicking it drops P-3, so only P-1 and P-2
                                  ' are saved.
                                  f.DGProperty_CellContentClick(f.DGProperty, New DataGridViewCellEventArgs(0, 2))
                                  f.checkboxStolen.Checked = True
                                  f.checkboxYes.Checked = True
                                  f.txtPolice.Text = "Station 5"
                                  f.txtCircum.Text = "Taken from the office"
                                  f.btnSave.PerformClick()
                              End Sub)
        Assert.Equal({"Property status has been updated as unserviceable property."}, shown)
        Dim head = Db.Query("Select accountable_officer, par_no, police_notified, police_station, circumtances, status, office from tbl_rlsddp where rlsddp_no = '2024-06-JDC1'").Rows(0)
        ' police_notified reads "True" from the Yes box. The status follows the last ticked box,
        ' Stolen. The office comes from the PAR the items were issued under.
        Assert.Equal({"Juan Dela Cruz", "2024-05-JDC1", "True", "Station 5", "Taken from the office", "Stolen", "Accounting"}, head.ItemArray.Select(Function(x) x.ToString))
        Assert.Equal({"P-1", "P-2"}, Db.Query("Select property_no from tbl_property where RLSDDP_no = '2024-06-JDC1' order by property_no").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))
        Assert.Equal(2L, Db.Scalar("Select count(*) from tbl_rlsddp_details where rlsddp_no = '2024-06-JDC1'"))
        ' Column 3 of the officer's PAR summary holds the property number. Only the unreported P-3
        ' is still listed there.
        Assert.Equal({"P-3"}, UI.Run(Function() New clsProperty().SummaryPAR("Juan Dela Cruz").Rows.Cast(Of DataRow).Select(Function(r) r(3).ToString).ToArray()))
    End Sub

    <Fact>
    Public Sub DisposeOnThePropertyCardSavesUnderItsOwnNumber()
        UI.Fresh()
        ' The report opened from the property card is numbered from today's month. Disposed
        ' therefore stores this month's AC1 first, so the expected number becomes AC2.
        Dim month = Date.Today.ToString("yyyy-MM-")
        Disposed(month & "AC1", "P-9")
        Issued("P-1", 20000, "Ana Cruz", "2024-05-AC2")
        Issued("P-2", 18000, "Ana Cruz", "2024-05-AC2")
        UI.Answer(Sub() Forms.frmMain.PropertyCardToolStripMenuItem1.PerformClick())
        Dim card = CType(UI.FindForm("frmPropertyCard"), frmPropertyCard)
        Dim seen As String = ""
        UI.Answer(Sub()
                                  card.cbProperty.Text = "P-1"
                                  card.btnDispose.PerformClick()
                              End Sub,
                              New Action(Of Form)(Sub(d)
                                                      Dim r = CType(d, frmReportOnLSDDP)
                                                      ' The label, officer and PAR are filled from P-1's
                                                      ' issuance. Row 0, cell 1 holds the property number
                                                      ' chosen on the card.
                                                      seen = r.lblRLSDDP.Text & "|" & r.cbAccountable.Text & "|" & r.cbPAR.Text & "|" & r.DGProperty.Rows(0).Cells(1).Value
                                                      ' A second item picked on the new row, as a user picks it.
                                                      r.DGProperty.CurrentCell = r.DGProperty.Rows(1).Cells(1)
                                                      r.DGProperty.BeginEdit(True)
                                                      CType(r.DGProperty.EditingControl, ComboBox).SelectedItem = "P-2"
                                                      r.DGProperty.EndEdit()
                                                      Application.DoEvents()
                                                      ' Picking P-2 fills the rest of its row. Cell 0
                                                      ' becomes "Remove", cell 2 becomes ppe, desc and
                                                      ' add_desc joined by commas, and cell 3 becomes the
                                                      ' amount with two decimals, "18000.00".
                                                      seen &= "|" & r.DGProperty.Rows(1).Cells(0).Value & "|" & r.DGProperty.Rows(1).Cells(2).Value & "|" & r.DGProperty.Rows(1).Cells(3).Value
                                                      r.checkboxDamaged.Checked = True
                                                      r.txtCircum.Text = "Water damage"
                                                      r.btnSave.PerformClick()
                                                      r.Close()
                                                  End Sub))
        Assert.Equal(month & "AC2|Ana Cruz|2024-05-AC2|P-1|Remove|Chair, P-2, wooden|18000.00", seen)
        Assert.Equal(month & "AC2", Db.Scalar("Select RLSDDP_no from tbl_property where property_no = 'P-1'"))
        ' The status is taken from the Damaged box, the only one ticked on this form.
        Assert.Equal("Damaged", Db.Scalar("Select status from tbl_rlsddp where rlsddp_no = @p0", month & "AC2"))
    End Sub

    <Fact>
    Public Sub NumbersFollowTheHighestStoredForTheMonthAndOfficer()
        UI.Fresh()
        Dim u As New clsUnserviceableProp
        ' With nothing stored, the number is the year and month, then the officer's initials, then
        ' 1.
        Assert.Equal("2024-06-JDC1", UI.Run(Function() u.StrRLSDDPNo(New Date(2024, 6, 3), "Juan Dela Cruz")))
        ' Stored numbers for the same month: JDC1, JDC9, JDCX2 and J3. JDCX2 does not match the
        ' JDC prefix followed by digits.
        Db.Exec("Insert into tbl_rlsddp (rlsddp_no) Values ('2024-06-JDC1'), ('2024-06-JDC9'), ('2024-06-JDCX2'), ('2024-06-J3')")
        ' The highest JDC suffix is 9, so the result is JDC10, not JDC2. The double space in the
        ' name still gives JDC.
        Assert.Equal("2024-06-JDC10", UI.Run(Function() u.StrRLSDDPNo(New Date(2024, 6, 30), "Juan  Dela Cruz")))
        ' A one-word name gives "J", and the stored J3 makes the next one J4.
        Assert.Equal("2024-06-J4", UI.Run(Function() u.StrRLSDDPNo(New Date(2024, 6, 30), "Juan")))
        ' A new month starts again at 1, whatever June holds.
        Assert.Equal("2024-07-JDC1", UI.Run(Function() u.StrRLSDDPNo(New Date(2024, 7, 1), "Juan Dela Cruz")))
    End Sub

    <Fact>
    Public Sub UnserviceableReportListsFiltersSearchesAndPages()
        UI.Fresh()
        ' Two reports give 17 properties, P-01 to P-17. The detail row added below makes 18 listed
        ' lines.
        Disposed("2024-06-AC1", "P-01", "P-02")
        Disposed("2024-06-AC2", Enumerable.Range(3, 15).Select(Function(i) "P-" & i.ToString("00")).ToArray())
        ' Only P-02 gets fund 164 and an amount of 9,000. Every other property stays at fund 101
        ' and 20,000, so each filter below isolates P-02.
        Db.Exec("Update tbl_property set amount = 9000, fund_cluster = '164' where property_no = 'P-02'")
        ' A reported number with no property row lists, and exports, with no date.
        Db.Exec("Insert into tbl_rlsddp_details (rlsddp_no, property_no) values ('2024-06-AC2', 'P-99')")
        UI.Answer(Sub() Forms.frmMain.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmUnserviceableReport"), frmUnserviceableReport)
        ' Cell 2 holds the property number and cell 6 the report's circumstances. The row for P-99
        ' has no property, so its number is empty.
        Dim rows = Function() UI.Run(Function() String.Join(",", f.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString & "/" & r.Cells(6).Value.ToString)))
        Assert.Equal("P-01/Lost in 2024-06-AC1,P-02/Lost in 2024-06-AC1,P-03/Lost in 2024-06-AC2", String.Join(",", rows().Split(","c).Take(3)))
        ' A page holds 15 rows, so the first page ends at P-15.
        Assert.Equal(15, UI.Run(Function() f.DGSummary.RowCount))
        UI.Run(Sub() f.Button2.PerformClick())
        ' The second page has the last two properties and then P-99's row, whose property number
        ' is blank.
        Assert.Equal("P-16/Lost in 2024-06-AC2,P-17/Lost in 2024-06-AC2,/Lost in 2024-06-AC2", rows())
        ' The export writes the shown page, with property numbers in F11 to F13. P-99's cell is
        ' empty.
        Assert.Equal({"P-16", "P-17", ""}, PropertyData.Cells(PropertyData.Export(f.btnExport), "F11", "F12", "F13"))
        UI.Run(Sub()
                   f.cbClass.SelectedItem = "Fund Cluster"
                   f.CBGroup.SelectedItem = "164"
               End Sub)
        Assert.Equal("P-02/Lost in 2024-06-AC1", rows())
        UI.Run(Sub()
                   f.cbClass.SelectedItem = "Unit Price"
                   f.CBGroup.SelectedItem = "Below 15000 Pesos"
               End Sub)
        Assert.Equal("P-02/Lost in 2024-06-AC1", rows())
        UI.Run(Sub()
                   f.txtSearch.Text = "P-1"
                   f.btnSearch.PerformClick()
               End Sub)
        ' "P-1" matches P-10 to P-17, which is 8 rows, all on one page.
        Assert.Equal(8, UI.Run(Function() f.DGSummary.RowCount))
        ' A full page after a short one can be paged on.
        UI.Run(Sub()
                   f.txtSearch.Text = ""
                   f.btnSearch.PerformClick()
                   f.Button2.PerformClick()
               End Sub)
        Assert.Equal("P-16/Lost in 2024-06-AC2,P-17/Lost in 2024-06-AC2", rows())
    End Sub

    <Fact>
    Public Sub PhysicalCountsFilterByFundAndType()
        UI.Fresh()
        ' These property types are inserted before the forms open.
        Db.Exec("Insert into tbl_property_type (`no`, type, item_type) Values ('1-06', 'Office Equipment', 'PPE'), ('1-07', 'Furniture', 'PPE')")
        Issued("P-1", 20000, "Ana Cruz", "2024-05-AC1")
        Issued("P-2", 30000, "Ana Cruz", "2024-05-AC1")
        Issued("P-3", 5000, "Ana Cruz", "2024-05-AC1")
        Issued("P-4", 6000, "Ana Cruz", "2024-05-AC1")
        Issued("P-5", 40000, "Ana Cruz", "2024-05-AC1", "164")
        Issued("P-6", 40000, "Ana Cruz", "2024-05-AC1", "101", "Furniture")
        Issued("P-7", 4000, "Ana Cruz", "2024-05-AC1", "101", "Furniture")
        UI.Answer(Sub() Forms.frmMain.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem.PerformClick())
        Dim ppe = CType(UI.FindForm("frmRPCPPE"), frmRPCPPE)
        Dim list = UI.Run(Function()
                              ppe.cbFund.SelectedItem = "101"
                              ppe.cbSearch.SelectedItem = "Office Equipment"
                              ppe.btnSearch.PerformClick()
                              Return String.Join(",", ppe.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)) & "|" & ppe.btnExport.Enabled
                          End Function)
        ' The PPE form lists only the 20,000 and 30,000 items of fund 101. The 5,000 and 6,000
        ' Office Equipment items appear on the inventories form instead.
        Assert.Equal("P-1,P-2|True", list)
        list = UI.Run(Function()
                          ppe.cbFund.SelectedItem = "164"
                          ppe.btnSearch.PerformClick()
                          Return String.Join(",", ppe.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                      End Function)
        ' Changing the fund alone keeps Office Equipment selected, leaving P-5 at 40,000 under
        ' fund 164.
        Assert.Equal("P-5", list)
        UI.Answer(Sub() Forms.frmMain.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.PerformClick())
        Dim inv = CType(UI.FindForm("frmRPCI"), frmRPCI)
        list = UI.Run(Function()
                          inv.cbFund.SelectedItem = "101"
                          inv.cbSearch.SelectedItem = "Office Equipment"
                          inv.btnSearch.PerformClick()
                          Return String.Join(",", inv.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)) & "|" & inv.btnExport.Enabled
                      End Function)
        Assert.Equal("P-3,P-4|True", list)
        list = UI.Run(Function()
                          inv.cbSearch.SelectedItem = "Furniture"
                          inv.btnSearch.PerformClick()
                          Return String.Join(",", inv.DGSummary.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                      End Function)
        ' Of the two fund-101 Furniture items, the 4,000 chair is on inventories. The 40,000 one,
        ' P-6, is not listed here.
        Assert.Equal("P-7", list)
    End Sub
End Class
