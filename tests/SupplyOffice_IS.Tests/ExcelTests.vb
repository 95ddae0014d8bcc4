Imports System.IO
Imports ClosedXML.Excel
Imports SupplyOffice_IS

''' <summary>File > Import Initial Stock / Property from a workbook, and an export into its template.</summary>
Public Class ExcelTests

    ''' <summary>A workbook whose Sheet1 has the heading row and then these rows.</summary>
    Private Function Workbook(heading As String, ParamArray rows()() As Object) As String
        Dim file = Path.Combine(Path.GetTempPath(), heading.Replace(" ", "") & "-" & Guid.NewGuid.ToString("N") & ".xlsx")
        Using wb As New XLWorkbook()
            Dim ws = wb.Worksheets.Add("Sheet1")
            ws.Cell(1, 1).Value = heading
            For r = 0 To rows.Length - 1
                For c = 0 To rows(r).Length - 1
                    ws.Cell(r + 2, c + 1).Value = rows(r)(c)
                Next
            Next
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    ''' <summary>An answer for the OpenFileDialog: types the file's path and clicks Open.</summary>
    Private Function OpenFile(file As String) As Action(Of Form)
        ' The filter matches the exact ComboBox type with DropDown style, so it finds the editable
        ' combo box and skips subclasses. Removing "&" matches "Open" even when the caption has a
        ' mnemonic.
        Return Sub(d)
                   d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   d.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
               End Sub
    End Function

    Private Function Rows(sql As String) As String()
        ' Each result row becomes one string of its values joined by "|", so a whole table can be
        ' compared in a single assertion.
        Return Db.Query(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(x) x.ToString))).ToArray()
    End Function

    <Fact>
    Public Sub ImportInitialStockAddsEachRowToTheStockCardAndItems()
        UI.Fresh()
        ' Both rows use stock number S-001, one with 10 reams and one with 5, to show that rows
        ' add up on the same item.
        Dim file = Workbook("Stock No", {"S-001", "Bond paper", "A4", "ream", 10, 250, "101", 2500, "Office Supplies"},
                                        {"S-001", "Bond paper", "A4", "ream", 5, 250, "101", 1250, "Office Supplies"})
        Dim shown = UI.Answer(Sub()
                                  Forms.frmMain.ImportStockRecordToolStripMenuItem.PerformClick()
                                  ' The loop pumps messages until the loading form closes, so the
                                  ' messages and rows below exist before they are checked.
                                  Do While UI.FindForm("frmUploadLoading") IsNot Nothing
                                      Application.DoEvents()
                                  Loop
                              End Sub, OpenFile(file))
        Assert.Equal({"Data exported successfully."}, shown)
        ' The import's PO number is the current year, then "-00-", then the fund cluster, for
        ' example 2025-00-101.
        Dim po = Date.Now.Year & "-00-101"
        Assert.Equal({po & "|101"}, Rows("Select po_num, fund_cluster from tbl_po_details"))
        ' One stock card line is written per row, in file order. The balance runs 10 and then 10 +
        ' 5 = 15.
        Assert.Equal({"S-001|10|10|250.00|2500.00|" & po, "S-001|5|15|250.00|1250.00|" & po},
                     Rows("Select stock_no, qty, bal_qty, unit_price, total_price, po_num from tbl_stockcard order by id"))
        ' The two rows merge into one item of 15 reams.
        Assert.Equal({"S-001|Bond paper|A4|ream|15|250.00|Office Supplies"}, Rows("Select stock_no, items, description, unit, qty, amount, type from tbl_items"))
        ' A file that is not a workbook is not reported as imported.
        Dim bad = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xlsx")
        IO.File.WriteAllText(bad, "not a workbook")
        shown = UI.Answer(Sub()
                              Forms.frmMain.ImportStockRecordToolStripMenuItem.PerformClick()
                              Do While UI.FindForm("frmUploadLoading") IsNot Nothing
                                  Application.DoEvents()
                              Loop
                          End Sub, OpenFile(bad))
        ' The text-only file with an .xlsx name still shows one message, but not the success text.
        Assert.NotEqual("Data exported successfully.", shown.Single())
    End Sub

    <Fact>
    Public Sub ImportInitialPropertySplitsALetteredRangeIntoOneRecordEach()
        UI.Fresh()
        Db.Exec("Insert into tbl_items (stock_no, items, description, unit, qty) Values ('', 'Laptop', 'Core i5', 'unit', 0)")
        ' "(A-C)" stands for three lettered numbers. "1 to 2" stands for a numbered range.
        Dim file = Workbook("Property No", {"2024-LP-01", "Laptop", "Core i5", "unit", 1, 45000, "ICT Equipment", "Registrar", "Maria Santos", "101"},
                                           {"2024-LP-02 (A-C)", "Laptop", "Core i5", "unit", 3, 90000, "ICT Equipment", "Registrar", "Maria Santos", "101"},
                                           {"SPO24-0602-1 to 2", "Chair", "Plastic", "unit", 2, 2000, "Furniture", "Registrar", "Maria Santos", "101"})
        Dim shown = UI.Answer(Sub() Forms.frmMain.AddPropertyToolStripMenuItem.PerformClick(), OpenFile(file))
        Assert.Equal({"Data exported successfully."}, shown)
        Dim Holder = "|ICT Equipment|Registrar|Maria Santos"
        ' The 90,000 for three laptops splits into 30,000 each as 02A, 02B and 02C, each with qty
        ' 1. The two chairs split 2,000 into 1,000 each. A single number keeps its row as given.
        Assert.Equal({"2024-LP-01|Laptop|Core i5|1|45000.00|101" & Holder, "2024-LP-02A|Laptop|Core i5|1|30000.00|101" & Holder, "2024-LP-02B|Laptop|Core i5|1|30000.00|101" & Holder, "2024-LP-02C|Laptop|Core i5|1|30000.00|101" & Holder,
                      "SPO24-0602-1|Chair|Plastic|1|1000.00|101|Furniture|Registrar|Maria Santos", "SPO24-0602-2|Chair|Plastic|1|1000.00|101|Furniture|Registrar|Maria Santos"},
                     Rows("Select property_no, `desc`, add_desc, qty, amount, fund_cluster, pro_type, ini_office, ini_officer from tbl_property order by property_no"))
        ' The Laptop item starts at 0 and gains 1 + 3 = 4 units from the imported laptops.
        Assert.Equal(4L, Db.Scalar("Select qty from tbl_items where items = 'Laptop'"))
    End Sub

    <Fact>
    Public Sub ImportRefusesAWorkbookWithoutTheHeading()
        UI.Fresh()
        ' A1 says "Item", not "Property No", so the whole file is refused before any row is read.
        Dim file = Workbook("Item", {"2024-LP-01", "Laptop", "Core i5", "unit", 1, 45000, "1", "2", "5", "101"})
        Dim shown = UI.Answer(Sub() Forms.frmMain.AddPropertyToolStripMenuItem.PerformClick(), OpenFile(file))
        Assert.StartsWith("Invalid form.", shown(0))
        Assert.Equal(0L, Db.Scalar("Select count(*) from tbl_property"))
    End Sub

    <Fact>
    Public Sub PhysicalCountExportFillsItsTemplateWithTheListedProperty()
        UI.Fresh()
        Db.Exec("Insert into tbl_property_type (`no`, type) Values ('1-06', 'Office Equipment')")
        Db.Exec("Insert into tbl_po_details (po_num, fund_cluster) Values ('PO-1', '101')")
        Db.Exec("Insert into tbl_property (property_no, ppe, `desc`, add_desc, pro_type, unit, qty, amount, po_num) Values
                 ('P-1', 'Chair', 'Wooden', 'brown', 'Office Equipment', 'unit', 2, 5000, 'PO-1'), ('P-2', 'Table', 'Steel', 'gray', 'Office Equipment', 'unit', 1, 8000, 'PO-1')")
        UI.Answer(Sub() Forms.frmMain.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.PerformClick())
        Dim f = CType(UI.FindForm("frmRPCI"), frmRPCI)
        ' Files already in the report folder are listed first, so the one new export can be found
        ' with Except(...).Single().
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DORDEFEN-SupplySystemReports")
        Dim before = Directory.GetFiles(folder, "Physical Count of Inventory Report *.xlsx")
        UI.Run(Sub()
                   f.cbFund.SelectedItem = "101"
                   f.cbSearch.SelectedItem = "Office Equipment"
                   f.btnSearch.PerformClick()
                   f.btnExport.PerformClick()
               End Sub)
        Using wb As New XLWorkbook(Directory.GetFiles(folder, "Physical Count of Inventory Report *.xlsx").Except(before).Single())
            Dim ws = wb.Worksheet(1)
            ' B10 holds the "Article" column heading, and L3 holds the chosen fund.
            Assert.Equal({"Article", "101"}, {ws.Cell("B10").GetString(), ws.Cell("L3").GetString()})
            ' H is the property number, B the ppe, D the desc and add_desc joined, J the unit, K
            ' the unit value and M the quantity. P-1's 5,000 over qty 2 gives a unit value of
            ' 2500.
            Assert.Equal({"P-1|Chair|Wooden, brown|unit|2500|2", "P-2|Table|Steel, gray|unit|8000|1"},
                         {11, 12}.Select(Function(r) String.Join("|", {"H", "B", "D", "J", "K", "M"}.Select(Function(c) ws.Cell(c & r).GetString()))))
        End Using
    End Sub
End Class
