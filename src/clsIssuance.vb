Imports MySql.Data.MySqlClient
Public Class clsIssuance
    ''' <summary>
    ''' Holds the qty rows read by AddStockRIS; like the other fields it keeps its value between
    ''' calls on the same instance.
    ''' </summary>
    Dim dtr As DataTable
    ''' <summary>
    ''' Last qty read by AddStockRIS; with no matching row a later call reuses this value, or 0 on a
    ''' fresh instance.
    ''' </summary>
    Dim intStockCard As Int32
    ''' <summary>
    ''' Last RIS number built by NewRIS for a month that already had one.
    ''' </summary>
    Dim strYear As String
    Dim strPAR As String
    ''' <summary>
    ''' Records issuing IntQTY units of StrStockNo on the stock card. The new row's balance is the
    ''' latest balance dated before StrDate minus IntQTY, and every existing row for the stock from
    ''' StrDate up to today is lowered by the same amount so later running balances stay in step.
    ''' Example: previous balance 50, issue 8, gives a new row with bal_qty 42 and each later row 8
    ''' lower.
    ''' </summary>
    Sub SaveRIS(StrFund As String, StrOffice As String, StrPO As String, StrSupplier As String, StrRIS As String, StrDate As String, StrStockNo As String, IntQTY As Integer, StrRemark As String, StrRequested As String, StrReceived As String, StrIssuedBy As String)
        Dim strSQL As String
        Dim CurrentDateNow As Date = Date.Today
        ' Date.Today carries no time part, so this upper bound is midnight of the current day.
        Dim StrDater As String = CurrentDateNow.ToString("yyyy-MM-dd HH:mm:ss")
        Dim Dt As DataTable
        Dim strStockCard As String
        ' With no earlier row the loop does not run and strBalQty stays 0, so the new row's
        ' balance is 0 rather than minus the quantity.
        Dt = LocalConnect("SELECT date, bal_qty FROM tbl_stockcard where stock_no = @p0 and tbl_stockcard.date < @p1 order by date desc limit 1", StrStockNo, StrDate)
        Dim strBalQty As Integer
        For Each Dr As DataRow In Dt.Rows
            strBalQty = CInt(Val(Dr.Item(1)) - IntQTY)
            Exit For
        Next
        strSQL = "Insert into tbl_stockcard (ris, stock_no, qty, date, bal_qty, remarks, po_num) Values (@p0, @p1, " & Val(IntQTY) & ", @p2, " & strBalQty & ", @p3, @p4)"
        strStockCard = "Update tbl_stockcard set bal_qty = bal_qty - " & Val(IntQTY) & " where stock_no = @p0 and tbl_stockcard.date BETWEEN @p1 AND @p2"
        ' The range update runs before the insert; reversed, the new row dated StrDate would fall
        ' inside BETWEEN and be lowered twice. Rows already dated exactly StrDate are included,
        ' since BETWEEN is inclusive.
        EditDatabase(strStockCard, StrStockNo, StrDate, StrDater)
        EditDatabase(strSQL, StrRIS, StrStockNo, StrDate, StrRemark, StrPO)
    End Sub

    Function ListStockNo(ListedStock As ArrayList) As DataTable
        Dim Dt As DataTable
        Return Dt
    End Function

    Sub SubtractStockRIS(StrStock As String, intQty As Integer) 'sub stocks
        ' The subtraction happens in SQL and applies to every tbl_items row with this stock
        ' number, whatever its PO.
        Dim StrSQL As String = "Update tbl_items set tbl_items.qty = qty - " & intQty & " Where tbl_items.stock_no = @p0"
        EditDatabase(StrSQL, StrStock)
    End Sub

    ''' <summary>
    ''' Reads qty for the stock and PO pair, adds intQty in VB and writes the total back as an
    ''' absolute value, clearing is_deleted so the item reappears. If several rows match, the qty of
    ''' the last one read is used and all of them receive the same total. Example: stored qty 12,
    ''' intQty 5, gives qty 17.
    ''' </summary>
    Sub AddStockRIS(StrStock As String, intQty As Integer, StrProperty As String, StrPONum As String) 'add sum
        dtr = LocalConnect("Select qty from tbl_items where stock_no = @p0 and po_num = @p1", StrStock, StrPONum)
        If frmMain.tssNetStatus.Text = "Connected" Then
        End If
        For Each drTemp As DataRow In dtr.Rows()
            intStockCard = CInt(Val(drTemp.Item(0).ToString))
        Next
        Dim IntSumStock As Integer = intStockCard + intQty
        Dim IntNegQty As Integer = intQty * -1
        Dim StrSQL As String = "Update tbl_items set tbl_items.qty = " & IntSumStock & ", tbl_items.is_deleted = 0 Where tbl_items.stock_no = @p0 and po_num = @p1"
        EditDatabase(StrSQL, StrStock, StrPONum)
    End Sub

    ''' <summary>
    ''' Builds the next RIS number for the month of StrNewDate in the form yyyy-MM-NNNN. MAX
    ''' compares the text, which orders correctly because the suffix is zero-padded to four digits.
    ''' The result goes out through the function name rather than Return.
    ''' </summary>
    Function NewRIS(StrNewDate As Date) As String
        Dim Dt As DataTable
        Dim TempDr As DataRow
        Dim NewPO As String
        NewPO = String.Format("{0}", StrNewDate.ToString("yyyy-MM"))
        Dt = LocalConnect("SELECT Max(ris_no) FROM tbl_ris WHERE ris_no LIKE '%" & NewPO & "%'")
        TempDr = Dt.Rows(0)
        ' MAX over no rows gives NULL, whose ToString is empty, so the month starts at suffix
        ' 0000.
        If TempDr(0).ToString = "" Then
            Dim NewIAR As String = String.Format("{0}-{1}", StrNewDate.ToString("yyyy-MM"), "0000")
            NewRIS = NewIAR
        Else
            For Each TempDr In Dt.Rows
                Dim IARLast As String = TempDr(0).ToString
                ' The last four characters are the sequence; for a maximum ending 0007 the next
                ' number ends 0008 with the same year-month prefix.
                Dim LastIAR As String = IARLast.Substring(IARLast.Length - 4, 4)
                strYear = String.Format("{0}-{1:0000}", StrNewDate.ToString("yyyy-MM"), Val(LastIAR) + 1)
                NewRIS = strYear
                Exit For
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns the summary SQL text, not the rows; the same query is also executed here through
    ''' LocalConnect. Grouping by ris gives one row per RIS, and the left joins keep stock-card
    ''' lines whose RIS or item has no match, with NULL in those columns.
    ''' </summary>
    Function RISSummary(StrFrom As String, StrTo As String) As String
        Dim strSQL As String
        Dim Dt As DataTable
        Dt = LocalConnect("select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN '" & StrFrom & "' and '" & StrTo & "' group by tbl_stockcard.ris")
        strSQL = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN '" & StrFrom & "' and '" & StrTo & "' group by tbl_stockcard.ris"
        Return strSQL
    End Function

    Function DisplayRIS(StrRIS As String) As DataTable
        Dim Dt As DataTable
        ' The is_deleted test sits in WHERE on the left-joined PO table, so an RIS without an
        ' active matching PO returns no row.
        Dt = LocalConnect("Select distinct tbl_po_details.req_officer, tbl_ris.office, tbl_ris.rc_code, tbl_ris.approved_by, 
                                                tbl_ris.issued_by, tbl_ris.received_by, tbl_po_details.supplier, tbl_ris.po, tbl_po_details.fund_cluster, tbl_ris.date from 
                                                tbl_ris left join tbl_po_details on tbl_ris.po = tbl_po_details.po_num where ris_no = @p0 and tbl_po_details.is_deleted = 0", StrRIS)
        Return Dt
    End Function

    Function DisplayDTRIS(StrRIS As String) As DataTable
        Dim Dt As DataTable
        ' Lists the lines of one RIS: stock-card rows grouped per stock number, plus property
        ' transferred under the RIS that has an empty stock_no, shown with balance '0' and blank
        ' remarks. The same @p0 value serves both halves, and UNION drops rows that are identical
        ' across them.
        Dt = LocalConnect("Select tbl_stockcard.stock_no, tbl_items.unit, concat(tbl_items.items, ', ', tbl_items.description), 
                                                tbl_stockcard.bal_qty, tbl_stockcard.qty, tbl_stockcard.remarks from tbl_items, tbl_stockcard 
                                                left join tbl_ris on tbl_ris.ris_no = tbl_stockcard.ris
                                                where tbl_stockcard.ris = @p0 and tbl_stockcard.stock_no = tbl_items.stock_no group by stock_no union
                                                select tbl_property.property_no, tbl_property.unit, concat(tbl_property.ppe, ', ', tbl_property.desc), '0', 
                                                tbl_property.qty, '' from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no
                                                where tbl_property.stock_no = '' and tbl_transfer.ris_no = @p0 and tbl_property.is_deleted = 0", StrRIS)
        Return Dt
    End Function

    ''' <summary>
    ''' Puts back the quantity one stock number used under an RIS: the stock-card qty for that pair
    ''' is added to the later stock-card balances and to tbl_items. The stock-card row itself stays;
    ''' DeleteRISPARICS removes those rows.
    ''' </summary>
    Sub DeleteIssuance(StrStock As String, StrQty As String, StrDate As String, StrRIS As String) 'Delete RIS and return the stocks
        Dim Dt As DataTable
        Dt = LocalConnect("Select tbl_ris.date from tbl_ris where ris_no = @p0", StrRIS)
        Dim DtStockCard As DataTable 'Get the balance quantity of the chosen stock no under given RIS
        DtStockCard = LocalConnect("Select qty from tbl_stockcard where ris = @p0 and stock_no = @p1", StrRIS, StrStock)
        ' With no stock-card row for the pair the quantity is 0 and both updates add nothing.
        Dim intQty As Integer = If(DtStockCard.Rows.Count > 0, CInt(Val(DtStockCard.Rows(0)(0).ToString)), 0)
        ' An unknown RIS number only shows a message; nothing is changed.
        If Dt.Rows.Count < 1 Then
            MsgBox("An error occured. Please contact your IT department for assistance.", MsgBoxStyle.Information, "Error")
        Else
            Dim strRISDate As String = CDate(Dt.Rows(0)(0)).ToString("yyyy-MM-dd HH:mm:ss")
            ' Both branches run the same two updates and differ only in the lower date bound:
            ' StrDate when it matches the stored RIS date formatted to seconds, otherwise the
            ' stored RIS date.
            If strRISDate = StrDate Then
                Try
                    Dim CurrentDateNow As Date = Date.Now
                    Dim StrDater As String = CurrentDateNow.ToString("yyyy-MM-dd HH:mm:ss")
                    Dim strStockCardUpdate As String = "Update tbl_stockcard set bal_qty = bal_qty + " & Val(intQty) & " where stock_no = @p0 and tbl_stockcard.date BETWEEN @p1 AND @p2"
                    Dim strItemsUpdate As String = "Update tbl_items set qty = qty + " & Val(intQty) & " where stock_no = @p0"
                    ' The stock card is updated before tbl_items; if the second statement fails
                    ' the first stays applied and the Catch just reports it.
                    EditDatabase(strStockCardUpdate, StrStock, StrDate, StrDater)
                    EditDatabase(strItemsUpdate, StrStock)
                Catch
                    MsgBox("Unable to perform the process.", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End Try
            Else
                Try
                    Dim CurrentDateNow As Date = Date.Now
                    Dim StrDater As String = CurrentDateNow.ToString("yyyy-MM-dd HH:mm:ss")
                    Dim strStockCardUpdate As String = "Update tbl_stockcard set bal_qty = bal_qty + " & Val(intQty) & " where stock_no = @p0 and tbl_stockcard.date BETWEEN @p1 AND @p2"
                    Dim strItemsUpdate As String = "Update tbl_items set qty = qty + " & Val(intQty) & " where stock_no = @p0"
                    EditDatabase(strStockCardUpdate, StrStock, strRISDate, StrDater)
                    EditDatabase(strItemsUpdate, StrStock)
                Catch
                    MsgBox("Unable to perform the process.", MsgBoxStyle.Critical, "Error")
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the records of an RIS. Each PAR linked to it in tbl_transfer has its property rows
    ''' set back to no PAR, which makes them show again among a PO's unassigned property in
    ''' ListPropertyUnderRIS; transfers without a ptr_no are then deleted, and finally every
    ''' stock-card row of the RIS. Quantities are not restored here, and DeleteIssuance reads the
    ''' stock-card rows this removes, so it has to run first.
    ''' </summary>
    Sub DeleteRISPARICS(StrRIS As String) 'Delete everything related to the RIS, and return the property transferred under the said RIS
        Dim strSQL As String = "Delete from tbl_stockcard where ris = @p0"
        Dim Dt As DataTable
        Dt = LocalConnect("Select par_no from tbl_transfer where ris_no = @p0", StrRIS)
        For Each dr As DataRow In Dt.Rows
            Dim strTransferPAR As String = dr.Item(0).ToString
            Dim strTODT As String = "Update tbl_property set par_no = null where par_no = @p0"
            EditDatabase(strTODT, strTransferPAR)
        Next
        ' Transfers with a ptr_no keep their row, though their PAR was cleared from the property
        ' above.
        Dim strDelTOD As String = "Delete from tbl_transfer where ris_no = @p0 and ptr_no is null"
        Dim DtItems As DataTable
        DtItems = LocalConnect("Select property_no, par_no from tbl_transfer where ris_no = @p0", StrRIS)
        EditDatabase(strDelTOD, StrRIS)
        EditDatabase(strSQL, StrRIS)
    End Sub

    Function DisplayDateSupplier(StrStockNo As String) As DataTable
        Dim Dt As DataTable
        ' Only stock-card rows that carry a supplier are returned, with their date and RIS.
        Dt = LocalConnect("Select date, supplier, ris from tbl_stockcard where stock_no = @p0 and supplier is not null", StrStockNo)
        Return Dt
    End Function

    ''' <summary>
    ''' Same summary as RISSummary, narrowed to one supply type when StrSortBy is exactly "Supply
    ''' Type" and otherwise to one requisitioning office. The query runs here with placeholders,
    ''' while the returned text embeds the same values escaped by MySqlHelper.EscapeString.
    ''' </summary>
    Function RISSummaryFilter(StrFrom As String, StrTo As String, StrSortBy As String, StrFilter As String) As String
        Dim strSQL As String
        If StrSortBy = "Supply Type" Then
            Dim Dt As DataTable
            Dt = LocalConnect("select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN @p0 and @p1 and tbl_items.type = @p2 group by tbl_stockcard.ris", StrFrom, StrTo, StrFilter)
            strSQL = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN '" & MySqlHelper.EscapeString(StrFrom) & "' and '" & MySqlHelper.EscapeString(StrTo) & "' and tbl_items.type = '" & MySqlHelper.EscapeString(StrFilter) & "' group by tbl_stockcard.ris"
        Else
            Dim DtType As DataTable
            DtType = LocalConnect("select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN @p0 and @p1 and tbl_ris.office = @p2 group by tbl_stockcard.ris", StrFrom, StrTo, StrFilter)
            strSQL = "select tbl_stockcard.ris as 'RIS No.', tbl_ris.date as 'Date Received', tbl_ris.office as 'Requitioning Office', 
                                                tbl_items.type as 'Supply Type' from tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no
                                                left join tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris is not null and tbl_stockcard.date 
                                                BETWEEN '" & MySqlHelper.EscapeString(StrFrom) & "' and '" & MySqlHelper.EscapeString(StrTo) & "' and tbl_ris.office = '" & MySqlHelper.EscapeString(StrFilter) & "' group by tbl_stockcard.ris"
        End If
        Return strSQL
    End Function

    ''' <summary>
    ''' Supplies the values RISSummaryFilter filters on: distinct offices from tbl_ris for "Office",
    ''' and distinct item types for any other value.
    ''' </summary>
    Function ListRISItems(StrSortBy As String) As DataTable
        Dim Dt As DataTable
        If StrSortBy = "Office" Then
            Dt = LocalConnect("Select distinct office from tbl_ris")
        Else
            Dt = LocalConnect("select distinct tbl_items.type as 'Supply Type' from tbl_items")
        End If
        Return Dt
    End Function

    ''' <summary>
    ''' Builds a PAR number as yyyy-MM- followed by StrInitial and a counter, e.g. initial X gives
    ''' yyyy-MM-X1, yyyy-MM-X2 and so on. Existence is tested with LIKE on both sides, so the
    ''' candidate ending 1 also matches numbers ending 10 to 19.
    ''' </summary>
    Function StrPARNo(StrDate As Date, StrInitial As String) As String 'generate PAR number
        Dim intPARNo As Integer
        Dim strDefault As String
        strDefault = String.Format("{0}", StrDate.ToString("yyyy"))
        Dim strMonth As String
        strMonth = String.Format("{0}", StrDate.ToString("MM"))
        strDefault = strDefault & "-" & strMonth & "-" & StrInitial
        Dim dt As DataTable
        dt = LocalConnect("Select par_no from tbl_transfer where par_no like @p0", "%" & strDefault & "%")
        ' When no PAR has this prefix yet, the else branch returns counter 1 without further
        ' queries.
        If dt.Rows.Count > 0 Then
            intPARNo = 1
            strPAR = strDefault + intPARNo.ToString
            Dim Dt1 As DataTable
            Dt1 = LocalConnect("Select par_no from tbl_transfer where par_no like @p0", "%" & strPAR & "%")
            Dim strNextPAR As String
            ' The loop tries candidates from 1 upward until a query comes back empty and returns
            ' that candidate. Example: with X1 and X2 present, X1 and X2 are found, X3 is not, so
            ' X3 is returned.
            Do While Dt1.Rows.Count <> 0
                strNextPAR = strDefault + intPARNo.ToString
                Dt1 = LocalConnect("Select par_no from tbl_transfer where par_no like @p0", "%" & strNextPAR & "%")
                intPARNo = intPARNo + 1
                strPAR = strNextPAR
            Loop
            StrPARNo = strPAR
            Return strPAR
        Else
            strPAR = strDefault + "1"
            StrPARNo = strPAR
            Return StrPARNo
        End If
    End Function

    ''' <summary>
    ''' The left join keeps a transfer line whose property_no has no tbl_property row, with NULL in
    ''' the property columns.
    ''' </summary>
    Function ListPARNo(StrPARno As String) As DataTable 'display list of item under PAR
        Dim Dt As DataTable
        Dt = LocalConnect("Select tbl_transfer.par_no, tbl_transfer.property_no, tbl_property.ppe, tbl_property.desc, 
                                                   tbl_transfer.qty, tbl_transfer.total_cost, tbl_property.unit, tbl_property.amount, tbl_property.life_span
                                                   from tbl_transfer left join tbl_property on tbl_transfer.property_no = tbl_property.property_no 
                                                   where tbl_transfer.par_no = @p0", StrPARno)
        Return Dt
    End Function

    ''' <summary>
    ''' Splits property at an amount of 15000: true selects amount &gt;= 15000 and false amount &lt;
    ''' 15000, so a row with a NULL amount appears in neither. Each branch unions property already
    ''' on a PAR transferred under the RIS with the PO's property not yet on any PAR; the constant 0
    ''' fills a column position.
    ''' </summary>
    Function ListPropertyUnderRIS(StrRIS As String, IsAbove15K As Boolean, StrPO As String) As DataTable
        Dim Dt As DataTable
        If IsAbove15K = True Then
            Dt = LocalConnect("Select distinct tbl_property.property_no ProNo, tbl_property.unit,tbl_property.ppe, tbl_property.desc, 
                                                    tbl_property.add_desc, 0, tbl_property.qty, tbl_property.remarks, tbl_property.stock_no, tbl_property.amount, 
                                                    tbl_property.par_no, tbl_property.life_span from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no where 
                                                    tbl_transfer.ris_no = @p0 and tbl_property.amount >= 15000 union 
                                                    Select distinct tbl_property.property_no ProNo, tbl_property.unit,tbl_property.ppe, tbl_property.desc, 
                                                    tbl_property.add_desc, 0, tbl_property.qty, tbl_property.remarks, tbl_property.stock_no, tbl_property.amount, 
                                                    tbl_property.par_no, tbl_property.life_span  from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no where 
                                                    tbl_property.po_num = @p1 and tbl_property.par_no is null and tbl_property.amount >= 15000", StrRIS, StrPO)
            Return Dt
        Else
            Dt = LocalConnect("Select distinct tbl_property.property_no ProNo, tbl_property.unit,tbl_property.ppe, tbl_property.desc, 
                                                    tbl_property.add_desc, 0, tbl_property.qty, tbl_property.remarks, tbl_property.stock_no, tbl_property.amount, 
                                                    tbl_property.par_no, tbl_property.life_span from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no where 
                                                    tbl_transfer.ris_no = @p0 and tbl_property.amount < 15000 union 
                                                    Select distinct tbl_property.property_no ProNo, tbl_property.unit,tbl_property.ppe, tbl_property.desc, 
                                                    tbl_property.add_desc, 0, tbl_property.qty, tbl_property.remarks, tbl_property.stock_no, tbl_property.amount, 
                                                    tbl_property.par_no, tbl_property.life_span  from tbl_property left join tbl_transfer on tbl_property.par_no = tbl_transfer.par_no where 
                                                    tbl_property.po_num = @p1 and tbl_property.par_no is null and tbl_property.amount < 15000", StrRIS, StrPO)
            Return Dt
        End If
    End Function
End Class
