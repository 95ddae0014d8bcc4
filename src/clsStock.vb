Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Database routines for consumable stock and property records. Forms call them to import
''' spreadsheets, maintain tbl_items quantities, keep tbl_stockcard running balances in date order,
''' build display and search queries, and mirror changes to an online server or queue them in
''' tbl_temp_items for later replay.
''' </summary>
Public Class clsStock

    ''' <summary>
    ''' Issuance helper. DeleteStockRecord calls its AddStockRIS to record a reversing quantity for
    ''' a removed stock-card entry.
    ''' </summary>
    Dim RIS As New clsIssuance
    Dim PO As New clsPO

    Sub SaveInventory(ByVal StrStockNo As String, ByVal StrItem As String, ByVal StrDesc As String, ByVal StrUnit As String, ByVal StrReorder As String,
                      ByVal StrType As String, ByVal StrEntity As String, ByVal StrQty As String, ByVal StrProNo As String, ByVal StrPoNum As String,
                      ByVal StrRemarks As String, ByVal StrTotalPrice As String)

    End Sub

    ''' <summary>
    ''' Imports supply rows from every sheet of a workbook. For each row that has a stock number,
    ''' quantity and amount, it makes sure a PO header keyed "&lt;current year&gt;-00-&lt;fund
    ''' cluster&gt;" exists. It then appends a stock-card row whose balance continues the last
    ''' balance for that stock number, and finally adds the quantity to the matching tbl_items row
    ''' or creates that row.
    ''' </summary>
    Public Shared Sub ExportSuppliesDataToMySQL(excelFilePath As String)
        ' Declared before the Try so the Finally block can close and release whichever Excel
        ' objects were actually created.
        Dim excelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            ' Initialize Excel objects
            excelApp = New Microsoft.Office.Interop.Excel.Application()
            ' If the path cannot be opened the exception leaves the method, because there is no
            ' Catch at this level, but Finally still quits Excel.
            workbook = excelApp.Workbooks.Open(excelFilePath)

            ' Loop through each sheet in the workbook
            For Each worksheet In workbook.Sheets
                ' Each sheet gets its own connection, and the Using disposes it when that sheet's
                ' rows are done, so no connection outlives a sheet even when the method exits
                ' early.
                Using connection As New MySqlConnection(StrConnection)
                    ' Open fresh MySQL connection for each sheet
                    connection.Open()

                    ' Get the number of used rows in the worksheet
                    Dim numRows As Integer = worksheet.UsedRange.Rows.Count

                    ' Loop through each row (starting from row 2 assuming headers in row 1)
                    For row As Integer = 2 To numRows
                        ' The header cell is tested on every row, so the first data row of a sheet
                        ' whose A1 is not "Stock No" ends the whole import. Rows from earlier
                        ' sheets are already written and stay. The Exit Sub still runs the Finally
                        ' cleanup.
                        If worksheet.Cells(1, 1).Value <> "Stock No" Then
                            MsgBox("Invalid form. Please use the correct format for uploading of properties. Contact your system administrator for more information.")
                            Exit Sub
                        Else
                            ' Extract values from Excel cells
                            Dim StockNo As String = worksheet.Cells(row, 1).Value
                            ' Column order is fixed: 1 stock no, 2 item, 3 additional description,
                            ' 4 unit, 5 qty, 6 unit amount, 7 fund cluster, 8 total amount, 9
                            ' type. An empty cell yields Nothing, which String.IsNullOrEmpty
                            ' treats as empty.
                            Dim Item As String = worksheet.Cells(row, 2).Value
                            Dim additionalDesc As String = worksheet.Cells(row, 3).Value
                            Dim unit As String = worksheet.Cells(row, 4).Value
                            Dim qty As String = worksheet.Cells(row, 5).Value
                            Dim amount As String = worksheet.Cells(row, 6).Value
                            Dim fundcluster As String = worksheet.Cells(row, 7).Value
                            Dim totalAmount As String = worksheet.Cells(row, 8).Value
                            Dim type As String = worksheet.Cells(row, 9).Value
                            Dim yearNow As String = Date.Now.Year.ToString
                            ' Builds the PO number used for every row of this import. For example,
                            ' fund cluster "101" gives "<year>-00-101", so all rows of one fund in
                            ' one year share a single PO header.
                            Dim strPONum As String = yearNow & "-" & "00"
                            Dim Price As Integer = 0

                            ' Rows with a blank stock number are skipped without any message.
                            If Not String.IsNullOrEmpty(StockNo) Then
                                ' A row missing quantity or amount is reported and skipped, and
                                ' the loop continues with the next row.
                                If String.IsNullOrEmpty(qty) Or String.IsNullOrEmpty(amount) Then
                                    MessageBox.Show("Incomplete data detected on one of the rows. The system will skip the row and upload the remaining data. Error on stock no. " & StockNo & ".")

                                Else
                                    Dim pattern As String = "\((.*?)\)"
                                    Dim match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(StockNo, pattern)

                                    Try

                                        Dim StrGetPONum As String = "SELECT po_num FROM tbl_stockcard WHERE po_num = " & strPONum & "-" & fundcluster
                                        Dim StrCheckPONum As New DataTable()
                                        ' Looks up the composed PO number in tbl_po_details. A
                                        ' table is filled rather than a reader held open, so the
                                        ' same connection can run the following commands.
                                        Using cmdCheckPO As New MySqlCommand("SELECT po_num FROM tbl_po_details WHERE po_num = @po_num", connection)
                                            cmdCheckPO.Parameters.AddWithValue("@po_num", strPONum & "-" & fundcluster)
                                            Using adapterPO As New MySqlDataAdapter(cmdCheckPO)
                                                adapterPO.Fill(StrCheckPONum)
                                            End Using
                                        End Using

                                        ' The header row is inserted only when the lookup found
                                        ' none. Later rows of the same fund in the same run then
                                        ' find it, so only one header per fund is created.
                                        If StrCheckPONum.Rows.Count < 1 Then
                                            ' If not exists, insert the new po_num
                                            Dim StrInsertPO As String = "INSERT INTO tbl_po_details(po_num, " &
                                                                    "fund_cluster, is_online) " &
                                                                    "VALUES (@po_num, @fund, 0)"

                                            ' The new PO header is stored with is_online = 0.
                                            Using command2 As New MySqlCommand(StrInsertPO, connection)
                                                command2.Parameters.AddWithValue("@fund", fundcluster)
                                                command2.Parameters.AddWithValue("@po_num", strPONum & "-" & fundcluster)
                                                command2.ExecuteNonQuery()
                                            End Using
                                        Else
                                            'Do nothing, the execution will proceed as per the bellow codes.
                                        End If


                                        ' The latest balance for the stock number is taken by the
                                        ' highest id, not by date. Rows are therefore assumed to
                                        ' be appended in time order.
                                        Dim StrCBal As String = "SELECT bal_qty FROM tbl_stockcard WHERE stock_no = @stockno ORDER BY id DESC LIMIT 1"
                                        Dim prevql_qty As Integer = 0

                                        ' Execute to get the previous bal_qty
                                        Using cmd As New MySqlCommand(StrCBal, connection)
                                            cmd.Parameters.AddWithValue("@stockno", StockNo) ' Add the parameter to the command

                                            ' ExecuteScalar returns Nothing when the stock number
                                            ' has no stock-card rows, which leaves the previous
                                            ' balance at 0. A NULL bal_qty makes Convert.ToInt32
                                            ' throw, and the row is then reported and skipped by
                                            ' the Catch below.
                                            Dim result As Object = cmd.ExecuteScalar()

                                            ' Check if a result was found
                                            If result IsNot Nothing Then
                                                ' Worked example: a previous balance of 12 and a qty
                                                ' cell of "5" give Val 5, so the new row's bal_qty
                                                ' is 17.
                                                prevql_qty = Convert.ToInt32(result)
                                            End If
                                        End Using
                                        ' Proceed with inserting the new record using the previous bal_qty
                                        Dim newBalQty As Integer = prevql_qty + Val(qty)

                                        ' Appends one receipt row per spreadsheet row. The
                                        ' parameter named @bal carries the raw quantity text for
                                        ' the qty column, and @bal_qty carries the computed
                                        ' running balance.
                                        Dim ExportToStockCard As String = "INSERT INTO tbl_stockcard (stock_no, " &
                                                                              "qty, " &
                                                                              "bal_qty, " &
                                                                              "fund_cluster, " &
                                                                              "is_deleted, " &
                                                                              "total_price, " &
                                                                              "unit_price, " &
                                                                              "po_num) " &
                                                                              "VALUES (" &
                                                                              "@stockno, " &
                                                                              "@bal, " &
                                                                              "@bal_qty, " &
                                                                              "@fund, " &
                                                                              "0, " &
                                                                              "@tamount, " &
                                                                              "@amount, " &
                                                                              "@po_num)"

                                        ' The parameter names must match the placeholders in
                                        ' ExportToStockCard. AddWithValue infers the type from the
                                        ' value, so qty, amount and total amount are sent as
                                        ' strings and converted by MySQL.
                                        Using command As New MySqlCommand(ExportToStockCard, connection)
                                            command.Parameters.AddWithValue("@stockno", StockNo)
                                            command.Parameters.AddWithValue("@bal", qty)
                                            command.Parameters.AddWithValue("@bal_qty", newBalQty)
                                            command.Parameters.AddWithValue("@fund", fundcluster)
                                            command.Parameters.AddWithValue("@amount", amount)
                                            command.Parameters.AddWithValue("@tamount", totalAmount)
                                            command.Parameters.AddWithValue("@po_num", strPONum & "-" & fundcluster)

                                            command.ExecuteNonQuery()
                                        End Using

                                        ' An item counts as existing only when stock number, item
                                        ' name and description all match the spreadsheet row.
                                        Dim StrItemExist As String = "SELECT COUNT(*) FROM tbl_items WHERE stock_no = @stockNo and items = @description and `description` = @add_desc"

                                        Using cmd As New MySqlCommand(StrItemExist, connection)
                                            cmd.Parameters.AddWithValue("@description", Item)
                                            cmd.Parameters.AddWithValue("@add_desc", additionalDesc)
                                            cmd.Parameters.AddWithValue("@stockNo", StockNo)

                                            ' Execute the command and retrieve the count of matching records
                                            Dim recordCount As Integer = Convert.ToInt32(cmd.ExecuteScalar())

                                            ' If a record with the same stock number exists, update it
                                            If recordCount > 0 Then
                                                ' The update matches on stock_no alone. Every
                                                ' tbl_items row with that stock number gets the
                                                ' quantity added, including rows whose item name or
                                                ' description differ.
                                                Dim StrUpdateItem As String = "UPDATE tbl_items SET qty = qty + @qty WHERE stock_no = @stockNo"

                                                Using command3 As New MySqlCommand(StrUpdateItem, connection)
                                                    command3.Parameters.AddWithValue("@qty", Val(qty))
                                                    command3.Parameters.AddWithValue("@stockNo", StockNo)
                                                    command3.ExecuteNonQuery()
                                                End Using
                                            Else
                                                ' New items take the unit amount from column 6, not
                                                ' the row total. Val turns non-numeric text into 0
                                                ' instead of throwing.
                                                Dim ExportToTableItems As String = "INSERT INTO tbl_items (stock_no, items, description, unit, qty, amount, is_deleted, type ) VALUES (@stockNo, @description, @add_desc, @unit, @qty, @amount, 0, @type)"

                                                ' If the record doesn't exist, insert a new one
                                                Using command3 As New MySqlCommand(ExportToTableItems, connection)
                                                    command3.Parameters.AddWithValue("@stockNo", StockNo)
                                                    command3.Parameters.AddWithValue("@description", Item)
                                                    command3.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                    command3.Parameters.AddWithValue("@unit", unit)
                                                    command3.Parameters.AddWithValue("@qty", Val(qty))
                                                    command3.Parameters.AddWithValue("@amount", Val(amount))
                                                    command3.Parameters.AddWithValue("@type", type)
                                                    command3.ExecuteNonQuery()
                                                End Using
                                            End If

                                        End Using
                                    Catch ex As Exception
                                        ' Any failure in this row's statements is shown in two
                                        ' messages and the row is skipped. There is no
                                        ' transaction, so inserts already made for this row, such
                                        ' as the PO header or stock-card row, remain.
                                        MessageBox.Show("MySQL Error: " & ex.Message & If(ex.InnerException IsNot Nothing, " Inner Exception: " & ex.InnerException.Message, ""))
                                        MessageBox.Show("Inconsistensy in data provided detected on stock number: " & StockNo & ". The system will skip uploading the said stocks.")
                                    End Try
                                End If
                            End If

                        End If
                    Next
                End Using
            Next
        Finally
            ' Clean up Excel objects
            If workbook IsNot Nothing Then
                ' The workbook is closed before Excel is quit; the COM references are released
                ' only after both.
                workbook.Close()
            End If

            If excelApp IsNot Nothing Then
                excelApp.Quit()
            End If

            ' worksheet still holds the last sheet visited by the For Each loop, or Nothing if the
            ' workbook had no sheets or never opened.
            If worksheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(worksheet) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(worksheet)
                worksheet = Nothing
            End If

            If workbook IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
                workbook = Nothing
            End If

            If excelApp IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
                excelApp = Nothing
            End If

            ' Forcing a collection and waiting for finalizers lets the runtime wrappers for Excel
            ' objects that were never explicitly released, such as Cells and UsedRange, let go, so
            ' the Excel process can exit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Sub


    ''' <summary>
    ''' Imports property rows from the sheet named "Sheet1", whose A1 must read "Property No". Each
    ''' row becomes one or more tbl_property rows depending on the shape of the property number. A
    ''' 10-character number with qty 1 is inserted as is. A 10-character number with qty above 1
    ''' expands a "(X-Y)" letter range. Other numbers with qty above 1 expand to a numeric sequence,
    ''' and anything else is inserted once with its given qty.
    ''' </summary>
    Public Shared Sub ExportDataToMySQL(excelFilePath As String)
        ' Create Excel application object
        Dim excelApp As New Microsoft.Office.Interop.Excel.Application()
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
        workbook = excelApp.Workbooks.Open(excelFilePath)
        ' Indexing Sheets by name throws when no sheet is called "Sheet1". The exception leaves
        ' the method after Finally closes the workbook.
        worksheet = workbook.Sheets("Sheet1") ' Change the sheet name if needed

        ' Establish MySQL connection
        Using connection As New MySqlConnection(StrConnection)
            ' One connection serves the whole import and is disposed when the row loop ends or the
            ' method exits early.
            connection.Open()

            ' Get the number of used rows in the worksheet
            Dim numRows As Integer = worksheet.UsedRange.Rows.Count

            ' Loop through each row (starting from row 2 assuming headers in row 1)
            For row As Integer = 2 To numRows
                ' Extract values from Excel cells
                If worksheet.Cells(1, 1).Value <> "Property No" Then
                    ' As in the supplies import, the header is checked on each row, and a wrong
                    ' header ends the import after Finally runs.
                    MsgBox("Invalid form. Please use the correct format for uploading of properties. Contact your system administrator for more information.")
                    Exit Sub
                Else
                    ' Columns 1 to 10 are property no, description, additional description, unit,
                    ' qty, amount, property type, end-user office, end-user officer and fund
                    ' cluster.
                    Dim propertyNo As String = worksheet.Cells(row, 1).Value
                    Dim description As String = worksheet.Cells(row, 2).Value
                    Dim additionalDesc As String = worksheet.Cells(row, 3).Value
                    Dim unit As String = worksheet.Cells(row, 4).Value
                    Dim qty As String = worksheet.Cells(row, 5).Value
                    Dim Amount As String = worksheet.Cells(row, 6).Value
                    Dim propertyType As String = worksheet.Cells(row, 7).Value
                    Dim endUserOffice As String = worksheet.Cells(row, 8).Value
                    Dim endUserOfficer As String = worksheet.Cells(row, 9).Value
                    Dim fundCluster As String = worksheet.Cells(row, 10).Value
                    Dim updatedPropertyNumber As String

                    ' Insert data into MySQL table
                    Dim StrUpdateItems As String = "Update tbl_items set qty =  @qty + qty where items = @description"
                    ' tbl_property.desc is written with its table name because DESC is a MySQL
                    ' keyword. StrUpdateItems above adds @qty to every tbl_items row whose items
                    ' column equals the description; of the parameters later added to it, only
                    ' @qty and @description are used by its SQL.
                    Dim StrExportToPro As String = "INSERT INTO tbl_property (property_no, tbl_property.desc, add_desc, unit, qty, amount, is_deleted, fund_cluster, pro_type, ini_office, 
ini_officer) VALUES (@propertno, @description, @add_desc, @unit, @qty, @amount, 0, @fund, @pro_type, @office, @officer)"
                    ' Captures the text inside the first pair of parentheses, non-greedily. For
                    ' example, "ABCDEFGHIJ (A-C)" gives "A-C".
                    Dim pattern As String = "\((.*?)\)"

                    ' Only the length of this prefix is used: its 11 characters set where the
                    ' numeric part of a property number starts in the sequence branches.
                    Dim strStockPO As String = "SPO15-5030-"

                    ' Length of the text before the first space or "(". For "ABCDEFGHIJ (A-C)"
                    ' that is 10. This runs before the empty check below, so a blank first cell
                    ' (Nothing) makes Split throw outside the per-row Try, and the exception
                    ' leaves the import after Finally.
                    Dim requiredLength As Integer = propertyNo.Split(" "c, "("c)(0).Length

                    Dim requiredLengthPO As Integer = strStockPO.Length
                    ' A blank property number is skipped silently. In VB, Nothing compares equal
                    ' to "".
                    If propertyNo = "" Then

                    ElseIf (qty = "" Or Amount = "") And propertyNo <> "" Then

                        ' qty = "" is also true for an empty cell, so a missing quantity or amount
                        ' is reported here and the row is skipped.
                        MessageBox.Show("A record with no quantity and/or amount detected in the file. The system will skip this property number: " & propertyNo & ".")

                    Else

                        Dim match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(propertyNo, pattern)

                        ' Conversion or database failures anywhere in this row are caught below,
                        ' the row is reported, and the import continues with the next row.
                        Try
                            ' And evaluates both sides, so Convert.ToDecimal(qty) runs for every
                            ' row that reaches this point. A non-numeric quantity is therefore
                            ' reported by the Catch before any branch runs. A 10-character number
                            ' with qty 1 is stored once with the full amount.
                            If requiredLength - 1 = 9 And Convert.ToDecimal(qty) = 1 Then

                                ' Single property insert with qty fixed at "1" and the fund
                                ' cluster converted with Val, so a text fund cluster becomes 0.
                                Using command As New MySqlCommand(StrExportToPro, connection)
                                    command.Parameters.AddWithValue("@propertno", propertyNo)
                                    command.Parameters.AddWithValue("@description", description)
                                    command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                    command.Parameters.AddWithValue("@unit", unit)
                                    command.Parameters.AddWithValue("@qty", "1")
                                    command.Parameters.AddWithValue("@amount", Val(Amount))
                                    command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                    command.Parameters.AddWithValue("@pro_type", propertyType)
                                    command.Parameters.AddWithValue("@office", endUserOffice)
                                    command.Parameters.AddWithValue("@officer", endUserOfficer)
                                    command.ExecuteNonQuery()
                                End Using

                                ' Adds 1 to the tbl_items quantity for items whose name equals
                                ' this row's description.
                                Using command As New MySqlCommand(StrUpdateItems, connection)
                                    command.Parameters.AddWithValue("@propertno", propertyNo)
                                    command.Parameters.AddWithValue("@description", description)
                                    command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                    command.Parameters.AddWithValue("@unit", unit)
                                    command.Parameters.AddWithValue("@qty", "1")
                                    command.Parameters.AddWithValue("@amount", Val(Amount))
                                    command.Parameters.AddWithValue("@pro_type", propertyType)
                                    command.Parameters.AddWithValue("@office", endUserOffice)
                                    command.Parameters.AddWithValue("@officer", endUserOfficer)
                                    command.ExecuteNonQuery()
                                End Using
                            ElseIf requiredLength - 1 = 9 And Convert.ToDecimal(qty) > 1 Then

                                ' Base number for the letter expansion, for example "ABCDEFGHIJ"
                                ' from "ABCDEFGHIJ (A-C)".
                                Dim stockNumberBeforeSpace As String = propertyNo.Substring(0, requiredLength)


                                ' Extract the serial number pattern between parentheses
                                If match.Success Then
                                    ' Only a three-character capture of the form "X-Y" is
                                    ' expanded. Any other text in the parentheses, or no
                                    ' parentheses at all, means nothing is inserted for this row
                                    ' and no message is shown.
                                    Dim serialNumberPattern As String = match.Groups(1).Value

                                    ' Check if the serial number pattern has the "A-C" format
                                    If serialNumberPattern.Length = 3 AndAlso serialNumberPattern(1) = "-"c Then
                                        ' The loop runs over character codes, so the number of
                                        ' rows created follows the letter range, not the qty cell.
                                        ' For example, "(A-C)" gives codes 65 to 67 and creates
                                        ' "ABCDEFGHIJA", "ABCDEFGHIJB" and "ABCDEFGHIJC".
                                        Dim startChar As Char = serialNumberPattern(0)
                                        Dim endChar As Char = serialNumberPattern(2)

                                        ' Convert the characters to Unicode code points for iteration
                                        Dim startCode As Integer = Asc(startChar)
                                        ' If the end letter sorts before the start letter, the For
                                        ' loop runs zero times and nothing is inserted.
                                        Dim endCode As Integer = Asc(endChar)

                                        ' Loop through the characters based on the Unicode code points
                                        For code As Integer = startCode To endCode
                                            ' Convert the Unicode code point back to a character
                                            Dim charToAdd As Char = Chr(code)

                                            ' Concatenate the stock number before space with the character in parentheses
                                            updatedPropertyNumber = stockNumberBeforeSpace & charToAdd

                                            ' Each generated property gets qty 1 and an equal
                                            ' share of the amount. "/" is floating division, so an
                                            ' amount of 1000 with qty 3 gives 333.33... per row.
                                            Using command As New MySqlCommand(StrExportToPro, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()
                                            End Using

                                            ' One tbl_items increment per generated property, so
                                            ' the item quantity rises by the number of letters in
                                            ' the range.
                                            Using command As New MySqlCommand(StrUpdateItems, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()
                                            End Using
                                        Next
                                    Else
                                    End If
                                Else
                                End If
                            Else

                                ' qty is a string compared with a number. VB converts it to a
                                ' number first, so "2" counts as above 1 and "1" does not.
                                If qty > 1 Then
                                    ' Property numbers written as "first & ..." start the sequence
                                    ' from the part before " &".
                                    If propertyNo.Contains(" & ") Then
                                        ' For example, "XXXXXXXXXXX0041 & XXXXXXXXXXX0043" gives
                                        ' the starting number "XXXXXXXXXXX0041".
                                        Dim newPropertyNum As String = propertyNo.Substring(0, propertyNo.IndexOf(" &"))
                                        updatedPropertyNumber = newPropertyNum

                                        ' Creates qty properties, one per loop pass.
                                        For i As Integer = 1 To qty

                                            ' Separate the prefix and numeric part
                                            Dim newPropertyNumber As String = updatedPropertyNumber.Substring(11)
                                            ' The numeric part is whatever follows the first 11
                                            ' characters, and the prefix is the first 11
                                            ' characters of the original cell. Worked example with
                                            ' qty 3: pass 1 inserts "XXXXXXXXXXX0041"; pass 2
                                            ' parses "0041" as 41 and makes "XXXXXXXXXXX42"; pass
                                            ' 3 parses "42" and makes "XXXXXXXXXXX43". Leading
                                            ' zeros are lost after the first number.
                                            Dim prefix As String = propertyNo.Substring(0, requiredLengthPO)

                                            ' Increment the numeric part if it's not the first iteration
                                            If i > 1 Then
                                                ' Parse the numeric part to integer
                                                Dim numericPart As Integer
                                                ' When the numeric part does not parse, a message is
                                                ' shown and the current number is kept, so the same
                                                ' property number is inserted again on this pass.
                                                If Integer.TryParse(newPropertyNumber, numericPart) Then
                                                    ' Increment the numeric part
                                                    numericPart += 1
                                                    ' Combine the prefix and incremented numeric part
                                                    updatedPropertyNumber = prefix & numericPart.ToString()
                                                Else
                                                    ' Handle error: Invalid numeric part
                                                    MessageBox.Show("Invalid numeric part")
                                                End If
                                            End If
                                            ' Same insert as the other branches: qty "1" and the
                                            ' amount divided evenly by the row's quantity.
                                            Using command As New MySqlCommand(StrExportToPro, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()


                                            End Using
                                            ' Each generated property adds 1 to the item quantity
                                            ' for this description.
                                            Using command As New MySqlCommand(StrUpdateItems, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()


                                            End Using
                                        Next

                                    ElseIf propertyNo.Contains(" to ") Then
                                        ' Range notation "first to last" is handled like the " & "
                                        ' form. Only the part before " to" is read, and the count
                                        ' comes from qty, not from the last number written.
                                        Dim newPropertyNum As String = propertyNo.Substring(0, propertyNo.IndexOf(" to"))
                                        updatedPropertyNumber = newPropertyNum

                                        ' Same increment loop as the " & " branch.
                                        For i As Integer = 1 To qty

                                            ' Separate the prefix and numeric part
                                            Dim newPropertyNumber As String = updatedPropertyNumber.Substring(11)
                                            ' The prefix again comes from the original cell, so
                                            ' every generated number keeps the cell's first 11
                                            ' characters.
                                            Dim prefix As String = propertyNo.Substring(0, requiredLengthPO)

                                            ' Increment the numeric part if it's not the first iteration
                                            If i > 1 Then
                                                ' Parse the numeric part to integer
                                                Dim numericPart As Integer
                                                If Integer.TryParse(newPropertyNumber, numericPart) Then
                                                    ' Increment the numeric part
                                                    numericPart += 1
                                                    ' Combine the prefix and incremented numeric part
                                                    updatedPropertyNumber = prefix & numericPart.ToString()
                                                Else
                                                    ' Handle error: Invalid numeric part
                                                    MessageBox.Show("Invalid numeric part")
                                                End If
                                            End If
                                            Using command As New MySqlCommand(StrExportToPro, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()


                                            End Using

                                            Using command As New MySqlCommand(StrUpdateItems, connection)
                                                command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                                command.Parameters.AddWithValue("@description", description)
                                                command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                                command.Parameters.AddWithValue("@unit", unit)
                                                command.Parameters.AddWithValue("@qty", "1")
                                                command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                                command.Parameters.AddWithValue("@pro_type", propertyType)
                                                command.Parameters.AddWithValue("@office", endUserOffice)
                                                command.Parameters.AddWithValue("@officer", endUserOfficer)
                                                command.ExecuteNonQuery()


                                            End Using
                                        Next
                                    Else

                                    ' Numbers without " & " or " to " use the same increment loop,
                                    ' starting from updatedPropertyNumber as it stands when this
                                    ' branch is reached.
                                    For i As Integer = 1 To qty

                                        ' Separate the prefix and numeric part
                                        Dim newPropertyNumber As String = updatedPropertyNumber.Substring(11)
                                        ' Prefix and numeric split follow the same rule as above:
                                        ' the first 11 characters and the rest.
                                        Dim prefix As String = propertyNo.Substring(0, requiredLengthPO)

                                        ' Increment the numeric part if it's not the first iteration
                                        If i > 1 Then
                                            ' Parse the numeric part to integer
                                            Dim numericPart As Integer
                                            If Integer.TryParse(newPropertyNumber, numericPart) Then
                                                ' Increment the numeric part
                                                numericPart += 1
                                                ' Combine the prefix and incremented numeric part
                                                updatedPropertyNumber = prefix & numericPart.ToString()
                                            Else
                                                ' Handle error: Invalid numeric part
                                                MessageBox.Show("Invalid numeric part")
                                            End If
                                        End If
                                        Using command As New MySqlCommand(StrExportToPro, connection)
                                            command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                            command.Parameters.AddWithValue("@description", description)
                                            command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                            command.Parameters.AddWithValue("@unit", unit)
                                            command.Parameters.AddWithValue("@qty", "1")
                                            command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                            command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                            command.Parameters.AddWithValue("@pro_type", propertyType)
                                            command.Parameters.AddWithValue("@office", endUserOffice)
                                            command.Parameters.AddWithValue("@officer", endUserOfficer)
                                            command.ExecuteNonQuery()


                                        End Using

                                        Using command As New MySqlCommand(StrUpdateItems, connection)
                                            command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                            command.Parameters.AddWithValue("@description", description)
                                            command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                            command.Parameters.AddWithValue("@unit", unit)
                                            command.Parameters.AddWithValue("@qty", "1")
                                            command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                            command.Parameters.AddWithValue("@pro_type", propertyType)
                                            command.Parameters.AddWithValue("@office", endUserOffice)
                                            command.Parameters.AddWithValue("@officer", endUserOfficer)
                                            command.ExecuteNonQuery()


                                        End Using
                                    Next
                                    End If
                                Else
                                    ' Fallback when qty is 1 or less and the number is not 10
                                    ' characters: one row stores the cell's own quantity and
                                    ' amount text.
                                    Using command As New MySqlCommand(StrExportToPro, connection)
                                        command.Parameters.AddWithValue("@propertno", propertyNo)
                                        command.Parameters.AddWithValue("@description", description)
                                        command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                        command.Parameters.AddWithValue("@unit", unit)
                                        command.Parameters.AddWithValue("@qty", qty)
                                        command.Parameters.AddWithValue("@amount", Amount)
                                        command.Parameters.AddWithValue("@fund", Val(fundCluster))
                                        command.Parameters.AddWithValue("@pro_type", propertyType)
                                        command.Parameters.AddWithValue("@office", endUserOffice)
                                        command.Parameters.AddWithValue("@officer", endUserOfficer)
                                        command.ExecuteNonQuery()


                                    End Using

                                    ' The item increment is still 1 and uses a split amount,
                                    ' regardless of the quantity stored in the property row above.
                                    Using command As New MySqlCommand(StrUpdateItems, connection)
                                        command.Parameters.AddWithValue("@propertno", updatedPropertyNumber)
                                        command.Parameters.AddWithValue("@description", description)
                                        command.Parameters.AddWithValue("@add_desc", additionalDesc)
                                        command.Parameters.AddWithValue("@unit", unit)
                                        command.Parameters.AddWithValue("@qty", "1")
                                        command.Parameters.AddWithValue("@amount", CInt(Val(Amount)) / CInt(Val(qty)))
                                        command.Parameters.AddWithValue("@pro_type", propertyType)
                                        command.Parameters.AddWithValue("@office", endUserOffice)
                                        command.Parameters.AddWithValue("@officer", endUserOfficer)
                                        command.ExecuteNonQuery()

                                    End Using
                                End If
                            End If
                        Catch ex As Exception
                            ' The row's property number is named in the message; rows already
                            ' written earlier in the import are kept.
                            MessageBox.Show("Inconsistensy in data provided detected on property number: " & propertyNo & ". The system will skip uploading the said property.")

                        End Try


                    End If

                End If
            Next
        End Using

        Finally
        ' Close the workbook and release resources, also after the format message or an error
        If workbook IsNot Nothing Then workbook.Close()
        ' Quit runs on every exit path once Excel has started, including the wrong-header return
        ' and exceptions.
        excelApp.Quit()
        ' The references are released after Close and Quit so Excel is no longer holding the
        ' workbook when its wrapper goes away.
        If worksheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(worksheet) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(worksheet)
        If workbook IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(workbook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
        If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
        End Try
    End Sub
    ''' <summary>
    ''' Returns SQL text, not data; the caller runs it. StrType must be exactly "Supply" or
    ''' "Property, Plant and Equipments" after trimming. Any other value returns Nothing, and a
    ''' Nothing argument makes Trim throw.
    ''' </summary>
    Public Function DisplayRecord(ByVal StrType As String) As String

        If StrType.Trim = "Supply" Then
            ' Supply listing: only non-deleted items that have a stock number, with column aliases
            ' used as grid headers.
            Dim StrQuery As String = ("Select distinct qty as 'Available QTY', " & _
                                         " unit as 'Unit', stock_no as 'Stock No.', " & _
                                         " items as 'Items', description as 'Description'," &
                                         " type as 'Supply/ PPE Type',reorder_qty as 'Reorder Point'" &
                                         " from tbl_items" &
                                         " where stock_no <> '' and is_deleted = 0")

            Return StrQuery

        ElseIf StrType.Trim = "Property, Plant and Equipments" Then

            ' Property listing: CONCAT_WS joins the description and additional description with a
            ' space and skips NULL parts. Properties with an RLSDDP number are left out.
            Dim StrQuery As String = ("Select qty as 'QTY', unit as 'Unit', property_no as 'Property No.', " &
                                     " ppe as 'Items', CONCAT_WS(' ', tbl_property.desc, add_desc) AS 'Description'," &
                                     " pro_type as 'Supply/ PPE Type', tbl_property.amount as 'Total Price'," &
                                     " date_acq as 'Date Acquired' from tbl_property where is_deleted = 0" &
                                     " and RLSDDP_no is null")

            Return StrQuery
        Else
        End If

    End Function

    ''' <summary>
    ''' Saves an item entered on a form. Rows matching the stock or property number under the same
    ''' PO are updated; a new row is inserted only when no row with that stock or property number
    ''' exists at all. The online lookup is made but does not change anything here.
    ''' </summary>
    Sub SaveItem(ByVal StrStockNo As String, ByVal StrItem As String, ByVal StrDesc As String, ByVal StrUnit As String, ByVal StrReorder As String,
                 ByVal StrType As String, ByVal StrEntity As String, ByVal StrQty As String, ByVal StrProNo As String, ByVal StrPoNum As String,
                 ByVal StrRemarks As String, ByVal StrTotalPrice As String)

        ' At least one of stock number and property number selects the search. The last branch,
        ' with neither given, uses "1 = 0", so nothing matches and the insert path below is taken.
        Dim StrSearch As String = "SELECT * FROM tbl_items WHERE "
        If Not String.IsNullOrEmpty(StrStockNo) AndAlso String.IsNullOrEmpty(StrProNo) Then
            StrSearch &= "stock_no = @p0"
        ElseIf Not String.IsNullOrEmpty(StrProNo) AndAlso String.IsNullOrEmpty(StrStockNo) Then
            StrSearch &= "property_no = @p1"
        ElseIf Not String.IsNullOrEmpty(StrStockNo) AndAlso Not String.IsNullOrEmpty(StrProNo) Then
            StrSearch &= "(stock_no = @p0 OR property_no = @p1)"
        Else
            ' Handle the case when both strings are empty
            ' Modify SQL condition to return no results
            StrSearch += "1 = 0"
        End If
        ' The values after the SQL fill @p0, @p1 and so on in argument order, so StrStockNo feeds
        ' @p0 and StrProNo feeds @p1.
        Dim TblSearch As DataTable = LocalConnect(StrSearch, StrStockNo, StrProNo)
        ' Reads the campus from the main form's status text; this table is only consulted in the
        ' empty block at the end.
        Dim TblSearchOnline As DataTable = OnlineConnect("Select * from tbl_items where stock_no = @p0 and campus = @p1 and po_num= @p2", StrStockNo, frmMain.tssCampus.Text, StrPoNum)

        ' Builds the filter for the PO-scoped update. Stock "S1" alone gives "(stock_no = @p0) and
        ' po_num = @p2"; both numbers give "(stock_no = @p0 or property_no = @p1) and po_num =
        ' @p2"; neither gives "po_num = @p2".
        Dim StrWhere As String = ""
        If StrStockNo <> "" Then
            StrWhere = StrWhere & "stock_no = @p0"
        End If

        If StrProNo <> "" Then
            If StrWhere <> "" Then
                StrWhere = StrWhere & " or "
            End If
            StrWhere = StrWhere & "property_no = @p1"
        End If

        If StrWhere <> "" Then
            StrWhere = "(" & StrWhere & ") and "
        End If

        ' The PO condition is always present, so updates touch only rows of the given PO.
        StrWhere = StrWhere & "po_num = @p2"

        Dim StrSearchlocal As String = "Select * from tbl_items where " & StrWhere

        ' Same placeholder numbering as StrWhere: @p0 stock, @p1 property, @p2 PO.
        Dim TblLocalItems As DataTable = LocalConnect(StrSearchlocal, StrStockNo, StrProNo, StrPoNum)

        If TblLocalItems.Rows.Count > 0 Then

            ' This statement reuses StrWhere, so @p0 to @p2 keep their filter meaning and @p3 to
            ' @p9 carry the new values. The argument order in the EditDatabase call must follow
            ' these numbers.
            Dim StrEditSQL As String = "Update tbl_items set items = @p3, description = @p4, stock_no = @p0, " &
                                       "amount = @p5, unit = @p6, reorder_qty = @p7," &
                                       " type = @p8, qty = @p9, is_deleted = 0, property_no = @p1" &
                                       " where " & StrWhere

            ' Overwrites the stored quantity with StrQty instead of adding to it, and clears any
            ' soft-delete flag.
            EditDatabase(StrEditSQL, StrStockNo, StrProNo, StrPoNum, StrItem, StrDesc, StrTotalPrice, StrUnit, StrReorder, StrType, StrQty)

        Else

        End If

        ' The insert test uses the search without the PO filter. An item that exists only under a
        ' different PO is therefore neither updated above nor inserted here.
        If TblSearch.Rows.Count > 0 Then
        Else
            ' Reorder point and quantity are written straight into the SQL through Val, so
            ' non-numeric text becomes 0. The other values go through @p0 to @p8 in argument
            ' order.
            Dim StrExportItems As String = "Insert into tbl_items (stock_no, items, description, unit, reorder_qty, is_deleted, type, entity, qty, property_no, po_num, amount) Values (@p0, 
                                   @p1, @p2, @p3, " & Val(StrReorder) & ", 0, @p4, @p5, " & Val(StrQty) & ", @p6, @p7, @p8)"

            EditDatabase(StrExportItems, StrStockNo, StrItem, StrDesc, StrUnit, StrType, StrEntity, StrProNo, StrPoNum, StrTotalPrice)
        End If


        If TblSearchOnline.Rows.Count > 0 And OnlineServerConn() = True Then


        End If
    End Sub

    ''' <summary>
    ''' Returns True when any tbl_items row, deleted or not, has exactly this stock number. All
    ''' stock numbers are loaded and compared one by one in memory.
    ''' </summary>
    Function CheckStockNo(ByVal StrStockNo As String) As Boolean
        Dim StrSearch As DataTable = LocalConnect("Select stock_no from tbl_items ")
        For Each row As DataRow In StrSearch.Rows
            Dim StockNum As String = row.Item(0).ToString()
            If StockNum = StrStockNo Then 'Assuming availability as True.

                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Soft-deletes a stock number after the user confirms. Cancelling only shows a message.
    ''' </summary>
    Sub DeleteStock(ByVal StrStockToDelete As String)

        Dim ConfirmDELETE As MsgBoxResult = MsgBox("Are you sure to delete the selected item?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Delete Record")

        If ConfirmDELETE = MsgBoxResult.Yes Then
            Try

                ' Sets is_deleted on every tbl_items row with this stock number;
                ' RecoverDeletedItem reverses it.
                Dim StrExportItems As String = "Update tbl_items set is_deleted = " & 1 & " where stock_no = '" & StrStockToDelete & "'"

                EditDatabase(StrExportItems)


                MsgBox("Record deleted.", MsgBoxStyle.Information, "Delete Info.")

            Catch ex As Exception
                ' Any failure during the update is reported only as a general message.
                MsgBox("Unable to perform the process.", MsgBoxStyle.Critical, "Error")
            End Try
        Else
            MsgBox("Operation aborted. No record deleted", MsgBoxStyle.Information, "Delete Info.")
        End If

    End Sub


    ''' <summary>
    ''' Rewrites the descriptive fields of every tbl_items row with this stock number and clears its
    ''' soft-delete flag. Failures are swallowed, so the caller gets no signal when nothing was
    ''' saved.
    ''' </summary>
    Sub UpdateStock(ByVal StrStockToEdit As String, ByVal StrItem As String, ByVal StrDesc As String, ByVal StrUnit As String,
                    ByVal StrReorder As String, ByVal StrType As String, ByVal StrIniStock As String)

        Try

            ' StrReorder is placed in the SQL without quotes, so it must be numeric text. An empty
            ' value produces invalid SQL, and that error is swallowed by the Catch.
            Dim StrExportItems As String = "Update tbl_items set items = '" & StrItem & "', description = '" & StrDesc & "', unit = '" & StrUnit & "', " &
                                           "reorder_qty = " & StrReorder & ", type = '" & StrType & "', is_deleted = 0" &
                                           " where stock_no = '" & StrStockToEdit & "'"

            EditDatabase(StrExportItems)


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Looks up items by stock number, or by item name and description when the stock number is
    ''' empty or the "--None--" choice.
    ''' </summary>
    Function SelectedStock(ByVal StrStock As String, ByVal StrItem As String, ByVal StrDesc As String) As DataTable

        If StrStock = "" Or StrStock = "--None--" Then
            Dim StrQuery As DataTable = LocalConnect("Select distinct * from tbl_items where items = '" & StrItem & "' and description = '" & StrDesc & "'And stock_no <> '' and is_deleted = 0")
            Return StrQuery
        Else
            Dim StrQuery As DataTable = LocalConnect("Select * from tbl_items where stock_no = '" & StrStock & "' and is_deleted = 0")
            Return StrQuery
        End If


    End Function


    ''' <summary>
    ''' Distinct descriptions for one item name, used to fill a selection list.
    ''' </summary>
    Function DisplayDesc(ByVal StrItem As String) As DataTable
        Dim StrQuery As DataTable = LocalConnect("Select distinct description as 'Description' from tbl_items where items = '" & StrItem & "' and is_deleted = 0")


        Return StrQuery
    End Function


    ''' <summary>
    ''' Only items that have a stock number; DisplayItemProperty below includes items without one.
    ''' </summary>
    Function DisplayItem() As DataTable
        Dim StrQuery As DataTable = LocalConnect("Select distinct items from tbl_items where stock_no <> '' and is_deleted = 0")


        Return StrQuery
    End Function

    Function DisplayItemProperty() As DataTable
        Dim StrQuery As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0")


        Return StrQuery
    End Function

    ''' <summary>
    ''' Stock card for one stock number, joined to issuance and PO details. Grouping by
    ''' ifnull(ris_no, UUID()) folds rows sharing an RIS number into one, while every row without an
    ''' RIS gets a unique key and stays separate.
    ''' </summary>
    Function DisplayStockCard(ByVal StrStockNo As String) As DataTable

        ' The tbl_po_details.is_deleted test sits in WHERE over a left join, so stock-card rows
        ' with no matching PO header have NULL there and are not listed.
        Dim StrQuery As DataTable = LocalConnect("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units'," &
                                      " tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.po_num, tbl_stockcard.ris) as 'RIS # / PO #'" &
                                      " From tbl_items, tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on" &
                                      " tbl_stockcard.po_num = tbl_po_details.po_num where tbl_stockcard.stock_no = '" & StrStockNo & "'" &
                                      " And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_po_details.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date asc ")


        Return StrQuery
    End Function

    ''' <summary>
    ''' Records a receipt on the stock card. If a row for this stock number and PO already exists,
    ''' its quantity is adjusted; otherwise a new row is inserted. In both cases the balances of
    ''' rows dated from StrDate up to the newest stock-card date are shifted by the change. With
    ''' IsEdit set, the change is first checked so that the latest balance does not go negative.
    ''' </summary>
    Sub SaveStockCard(ByVal StrStockNo As String, ByVal StrQty As String, ByVal StrUnitPrice As String, ByVal StrRemarks As String,
                      ByVal StrEditBy As String, ByVal StrTotal As String, ByVal StrDate As String, ByVal StrPO As String, ByVal StrPropertyNo As String, ByVal IsEdit As Boolean)
        ' Query to select the bal_qty of the last record with the same stock_no before the StrDate if any

        Dim StrSelectBalQTY As DataTable = LocalConnect("SELECT date, bal_qty FROM tbl_stockcard where stock_no = '" & StrStockNo & "' and date <= '" & StrDate & "' and tbl_stockcard.is_deleted = 0 order by date desc")
        ' All live rows for the stock number, newest first; only the first row is used, for the
        ' negative-balance check.
        Dim StrSelectALLBalQTY As DataTable = LocalConnect("SELECT date, bal_qty FROM tbl_stockcard where stock_no = '" & StrStockNo & "' and tbl_stockcard.is_deleted = 0 order by date desc")
        ' The row being edited, identified by stock number, exact date and PO.
        Dim StrSelectCurrentBalQTY As DataTable = LocalConnect("SELECT date, qty FROM tbl_stockcard where stock_no = '" & StrStockNo & "'  and date = '" & StrDate & "' and po_num = '" & StrPO & "' and tbl_stockcard.is_deleted = 0")

        ' The newest date across the whole table, not just this stock number. It becomes the upper
        ' bound of the balance-shift ranges below.
        Dim StrSelectLastRecord As DataTable = LocalConnect("SELECT max(date), bal_qty FROM tbl_stockcard")
        ' Static, so the value survives between calls. When the table has no dates, the previous
        ' call's value is reused, or on the first call the default date formats as "0001-01-01
        ' 00:00:00".
        Static tempDate As Date
        ' An aggregate query always returns one row, so Rows(0) exists even on an empty table; a
        ' NULL maximum reads as "".
        Dim tempDateStr As String = StrSelectLastRecord.Rows(0)(0).ToString()

        If tempDateStr = "" Then

        Else
            tempDate = Convert.ToDateTime(tempDateStr)

        End If
        ' Formatted to match the date strings compared in the BETWEEN ranges.
        tempDateStr = tempDate.ToString("yyyy-MM-dd HH:mm:ss")
        'The bal_qty to record.

        Dim PrevBalQty As Integer
        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss")
        Dim BalQTY As Integer
        Dim CurrentQty As Integer
        ' Only the first matching row is read; Exit For stops after it.
        For Each row As DataRow In StrSelectCurrentBalQTY.Rows
            CurrentQty = Val(row.Item(1).ToString())
            ' StrQty is converted implicitly, so a non-numeric quantity throws here before
            ' anything is written.
            BalQTY = StrQty - CurrentQty

            Exit For
        Next
        ' Editing an existing entry: PrevBalQty becomes the change in quantity instead of a new
        ' running total.
        If IsEdit = True Then

            ' No earlier rows and no property number: the whole quantity counts as the change.
            If StrSelectBalQTY.Rows.Count = 0 And StrPropertyNo = "" Then
                PrevBalQty = Val(StrQty)
            ElseIf StrSelectBalQTY.Rows.Count = 0 And StrPropertyNo <> "" Then
                ' For property receipts with no earlier rows, the change is the number of rows in
                ' the delivery grid whose column 2 holds this stock number. Three such rows give
                ' 3.
                For i As Integer = 0 To frmNewDelivery.dgDelivery.RowCount - 1
                    Dim StockNum As String = frmNewDelivery.dgDelivery(2, i).Value.ToString()
                    If StrStockNo = StockNum Then
                        PrevBalQty = PrevBalQty + 1
                    End If
                Next

            Else
                ' Otherwise the change is the new quantity minus the stored quantity of the row
                ' for this date and PO. Stored 10 and new 7 give -3. With no such row the change
                ' stays 0.
                For Each row As DataRow In StrSelectCurrentBalQTY.Rows
                    Dim RowBalQty As Integer = Val(row.Item(1))
                    PrevBalQty = Val(StrQty) - Val(row.Item(1).ToString())
                    Exit For
                Next

            End If


            ' Only the newest row is checked. A latest balance of 2 with a change of -3 gives -1,
            ' so the edit is refused and nothing is written.
            For Each row As DataRow In StrSelectALLBalQTY.Rows

                Dim BalQTYLabel As Integer = Val(row.Item(1).ToString())

                Dim StockBalQTY As Integer = BalQTYLabel + PrevBalQty

                If StockBalQTY < 0 Then

                    MsgBox("Cannot save changes. Entered quantity will cause negative values in the Stock Card. Please double check the quantity and try again.", MsgBoxStyle.Exclamation, "Edit Failed")
                    Exit Sub
                End If

                Exit For

            Next


        Else
            ' New entry: with no earlier row on or before StrDate the running total is just the
            ' quantity; otherwise the quantity is added to the newest such balance.
            If StrSelectBalQTY.Rows.Count = 0 Then 'Check at the top wether the date, StrDate has records.
                PrevBalQty = Val(StrQty)

            Else
                For Each row As DataRow In StrSelectBalQTY.Rows
                    Dim RowBalQty As Integer = Val(row.Item(1))

                    ' A balance of 20 on or before the date and a quantity of 5 give 25.
                    PrevBalQty = Val(StrQty) + Val(row.Item(1).ToString())

                    Exit For
                Next


            End If

        End If

        ' Existing live rows for this stock number under this PO decide between updating and
        ' inserting.
        Dim StrSearchliveStock As DataTable = LocalConnect("Select stock_no, qty from tbl_stockcard where stock_no = '" & StrStockNo & "' and tbl_stockcard.po_num = '" & StrPO & "' and tbl_stockcard.is_deleted = 0")
        ' Used to tell whether the property number has already been saved in tbl_property.
        Dim StrSearchliveProperty As DataTable = LocalConnect("Select property_no from tbl_property where property_no = '" & StrPropertyNo & "' and is_deleted = 0")

        ' One or more existing rows means the quantity is adjusted in place; none means a new row
        ' is inserted in the Else branch.
        If StrSearchliveStock.Rows.Count >= 1 Then
            ' A property number that is not yet in tbl_property adds the raw quantity to the
            ' receipt row. ris is null limits the change to receipt rows, not issuance rows.
            If StrPropertyNo <> "" And StrSearchliveProperty.Rows.Count = 0 Then

                ' StrUnitPrice is written quoted for unit_price but unquoted for total_price, so
                ' it must be numeric text. Single quotes in the remarks are doubled so they stay
                ' inside the SQL string.
                Dim strQuery As String = "Update tbl_stockcard set qty = qty +" & Val(StrQty) & ", unit_price = '" & StrUnitPrice & "', 
                                            total_price = " & StrUnitPrice & ", remarks = '" & StrRemarks.Replace("'", "''") & "' 
                                            where stock_no = '" & StrStockNo & "' and tbl_stockcard.po_num = '" & StrPO & "' and ris is null"

                ' Shifts every balance dated from StrDate through the newest stock-card date, both
                ' ends included, by the added quantity.
                Dim StrUpdateBalQuery As String = "Update tbl_stockcard set bal_qty = bal_qty + " & Val(StrQty) & " where stock_no = '" & StrStockNo & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & tempDateStr & "'"

                EditDatabase(StrUpdateBalQuery)

                EditDatabase(strQuery)
            Else
                ' MySQL applies single-table UPDATE assignments left to right, so total_price is
                ' computed from the qty and unit_price already set in this statement.
                Dim strQuery As String = "Update tbl_stockcard set qty = qty + " & PrevBalQty & ", unit_price = '" & StrUnitPrice & "',total_price = qty * unit_price" &
                                            " where stock_no = '" & StrStockNo & "' and tbl_stockcard.po_num = '" & StrPO & "' "

                ' The shift uses PrevBalQty as computed above for the edit or new-entry case.
                Dim StrUpdateBalQuery As String = "Update tbl_stockcard set bal_qty = bal_qty + " & PrevBalQty & " where stock_no = '" & StrStockNo & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & tempDateStr & "'"

                EditDatabase(StrUpdateBalQuery)

                EditDatabase(strQuery)
            End If

        Else
            ' Updating the stock last quantity.
            Dim intLastQty As Integer

            ' The new row continues from the newest balance on or before StrDate; with no such row
            ' intLastQty keeps its default of 0.
            If StrSelectBalQTY.Rows.Count > 0 Then
                intLastQty = Val(StrSelectBalQTY.Rows(0)(1).ToString())

            Else

            End If

            ' bal_qty is the last balance plus this quantity: 20 plus 5 gives 25.
            Dim strQuery As String = "Insert into tbl_stockcard (stock_no, date, qty, bal_qty, po_num, unit_price, remarks, total_price, 
                                    edit_by) Values ('" & StrStockNo & "', '" & StrDate & "', " & Val(StrQty) & ", 
                                    " & intLastQty + Val(StrQty) & ",'" & StrPO & "', '" & StrUnitPrice & "','" & StrRemarks.Replace("'", "''") & "', '" & StrTotal & "', 
                                    '" & StrEditBy & "' )"


            ' This shift runs before the insert so the new row, whose date falls inside the range,
            ' is not shifted a second time.
            Dim StrUpdateBalQuery As String = "Update tbl_stockcard set bal_qty = bal_qty + " & Val(StrQty) & " where stock_no = '" & StrStockNo & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & tempDateStr & "'"

            EditDatabase(StrUpdateBalQuery)


            EditDatabase(strQuery)

        End If

    End Sub

    ''' <summary>
    ''' Stock numbers of live items with this name and description.
    ''' </summary>
    Function DisplayStockNo(ByVal StrItem As String, ByVal StrDesc As String) As DataTable

        Dim StrQuery As DataTable = LocalConnect("Select stock_no from tbl_items where items = '" & StrItem & "'  and description = '" & StrDesc & "' and is_deleted = 0")

        Return StrQuery
    End Function


    ''' <summary>
    ''' Items at or below their reorder point.
    ''' </summary>
    Function ReorderList() As DataTable
        Dim strQuery As DataTable = LocalConnect("Select qty, reorder_qty, stock_no, items, description from tbl_items where qty <= reorder_qty and is_deleted = 0")

        Return strQuery
    End Function

    ''' <summary>
    ''' Stock-card history for all stock numbers, newest first. Receipts show their PO number as the
    ''' remark; issuances show the RIS remarks.
    ''' </summary>
    Function DisplayAllStockCard() As DataTable
        Dim strQuery As DataTable = LocalConnect("select tbl_stockcard.date as 'Date', tbl_stockcard.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit " &
                                  "as 'Units', tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', tbl_stockcard.ris as 'RIS No', " &
                                  "coalesce(tbl_stockcard.po_num, tbl_ris.remarks) as 'Remarks'From tbl_items, tbl_stockcard left join tbl_ris on tbl_stockcard.ris " &
                                  "= tbl_ris.ris_no where tbl_items.stock_no = tbl_stockcard.stock_no and tbl_stockcard.is_deleted = 0 order by date desc")

        Return strQuery
    End Function


    ''' <summary>
    ''' Distinct supply types for a selection list.
    ''' </summary>
    Function DisplayType() As DataTable
        Dim strresult As DataTable = LocalConnect("Select distinct type from tbl_supply_type")


        Return strresult
    End Function


    ''' <summary>
    ''' Re-saves an edited receipt row and repairs balances. The case depends on whether the new
    ''' date StrDate equals, is after, or is before the original date StrDateKey. The dates are
    ''' compared as strings, which matches time order only when both use the same fixed "yyyy-MM-dd
    ''' HH:mm:ss" layout.
    ''' </summary>
    Sub UpdateStockCard(ByVal StrStockToEdit As String, ByVal StrDate As String, ByVal StrSupplier As String, ByVal StrQTY As String, ByVal StrPO As String, ByVal StrDateKey As String, ByVal IntQTYBal As Integer, ByVal StrRemarks As String, ByVal StrPrice As String, ByVal StrFund As String, ByVal StrInitialPO As String)
        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        ' Difference between the balance passed in and the new quantity: 30 and 25 give 5.
        Dim QTYBal As Integer = Val(IntQTYBal) - Val(StrQTY)

        ' Same date: the row keeps its date and later balances move by QTYBal.
        If StrDate = StrDateKey Then
            Dim StrSelectPrevBalQTY As DataTable = LocalConnect("Select date , bal_qty from tbl_stockcard where tbl_stockcard.date < '" & StrDate & "' 
                                                         and stock_no = '" & StrStockToEdit & "' and tbl_stockcard.is_deleted = 0 order by date desc")

            Dim PrevBalQty As Integer
            For Each row As DataRow In StrSelectPrevBalQTY.Rows
                PrevBalQty = Val(row.Item(1))
                Exit For
            Next


            ' A zero difference is replaced by the full quantity, so equal values still shift
            ' later balances by StrQTY.
            If QTYBal = 0 Then
                QTYBal = StrQTY
            End If


            ' Shifts balances from the original date up to the current time, both ends included.
            Dim StrUpdateStockCardBalQTY As String = "Update tbl_stockcard set bal_qty = bal_qty + " & QTYBal & " where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.date BETWEEN '" & StrDateKey & "' AND '" & StrCurrentTime & "'"
            Dim StrUpdateItemForNewCreated As String = "Update tbl_items set qty = qty + " & QTYBal & " , is_deleted = 0 where stock_no = '" & StrStockToEdit & "'"
            ' Matches only a soft-deleted receipt row (is_deleted = 1, ris is null) under the
            ' original PO and revives it with the new values.
            Dim StrUpdateStockCard As String = "Update tbl_stockcard set qty = " & StrQTY & ", supplier = """ & StrSupplier & """, po_num = '" & StrPO & "', fund_cluster = '" & StrFund & "', unit_price = '" & StrPrice & "', remarks = '" & StrRemarks & "', is_deleted = 0 where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.po_num = '" & StrInitialPO & "' and is_deleted = 1 and ris is null"


            ' The row is revived first, then the item total and the later balances are adjusted.
            EditDatabase(StrUpdateStockCard)
            EditDatabase(StrUpdateItemForNewCreated)
            EditDatabase(StrUpdateStockCardBalQTY)

        ElseIf StrDate > StrDateKey Then

            Dim StrSelectPrevBalQTY1 As DataTable = LocalConnect("Select date , bal_qty from tbl_stockcard where tbl_stockcard.date < '" & StrDate & "' and tbl_stockcard.is_deleted = 0
                                                         order by date desc ")

            Static tempId As Integer
            For Each row As DataRow In StrSelectPrevBalQTY1.Rows

                tempId = Val(row.Item(1)) - IntQTYBal

                Exit For
            Next

            ' Moving later: rows between the old and the new date get the passed balance, and so
            ' do rows from the new date to now (the statement at 1000).
            Dim StrUpdateStockCardBalQTY1 As String = "Update tbl_stockcard set bal_qty = " & IntQTYBal & "  where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.date BETWEEN '" & StrDateKey & "' AND '" & StrDate & "'"
            Dim StrUpdateItemForNewCreated1 As String = "Update tbl_items set qty = " & IntQTYBal & ", is_deleted = 0  where stock_no = '" & StrStockToEdit & "'"
            ' Moves the edited row to the new date and sets its quantity, balance and PO. Rows are
            ' found by the original PO, so every row of this stock number under that PO is
            ' changed.
            Dim StrUpdateStockCard1 As String = "Update tbl_stockcard set qty = " & Val(StrQTY) & ", bal_qty =  " & IntQTYBal & " , 
                                            tbl_stockcard.date = '" & StrDate & "' , supplier = """ & StrSupplier & """, po_num = '" & StrPO & "' 
                                            , fund_cluster = '" & StrFund & "', amount = '" & StrPrice & "', remarks = '" & StrRemarks & "'
                                            where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.po_num = '" & StrInitialPO & "'"

            ' The second range starts at the new date, so a row exactly on that date is written by
            ' both balance statements with the same value.
            Dim StrUpdateStockCardBalQTY As String = "Update tbl_stockcard set bal_qty = " & IntQTYBal & "  where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' 
                                        AND '" & StrCurrentTime & "'"

            ' Both range updates run before the row is moved, so the edited row is still at its
            ' old date during the first one.
            EditDatabase(StrUpdateStockCardBalQTY1)
            EditDatabase(StrUpdateStockCardBalQTY)

            EditDatabase(StrUpdateStockCard1)
            EditDatabase(StrUpdateItemForNewCreated1)


        ElseIf StrDate < StrDateKey Then
            Dim StrSelectPrevBalQTY2 As DataTable = LocalConnect("Select date , bal_qty from tbl_stockcard where tbl_stockcard.date < '" & StrDate & "' and tbl_stockcard.is_deleted = 0
                                                         order by date desc")
            For Each row As DataRow In StrSelectPrevBalQTY2.Rows

                Dim intLastTempQTY As Integer = Val(row.Item(1))
                Exit For
            Next
            ' Moving earlier: every row from the old date up to now gets the passed balance.
            Dim StrUpdateStockCardBalQTY2 As String = "Update tbl_stockcard set bal_qty = " & IntQTYBal & "  where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.date BETWEEN '" & StrDateKey & "' 
                                   AND '" & StrCurrentTime & "'"
            ' The item quantity is set to the receipt's quantity, not adjusted by a difference.
            Dim StrUpdateItemForNewCreated2 As String = "Update tbl_items set qty =  " & Val(StrQTY) & ", is_deleted = 0 where stock_no = '" & StrStockToEdit & "'"
            Dim StrUpdateStockCard2 As String = "Update tbl_stockcard set qty = " & Val(StrQTY) & ", bal_qty = " & IntQTYBal & "
                                            , tbl_stockcard.date = '" & StrDate & "' , supplier = """ & StrSupplier & """, 
                                            po_num = '" & StrPO & "' , fund_cluster = '" & StrFund & "', amount = '" & StrPrice & "', 
                                            remarks = '" & StrRemarks & "'where stock_no = '" & StrStockToEdit & "' and 
                                            tbl_stockcard.po_num = '" & StrInitialPO & "'"
            ' Rows from the new date to the old date gain the quantity. The row at the old date is
            ' hit by both statements: with a balance of 30 and a quantity of 5 it first becomes
            ' 30, then 35.
            Dim StrUpdateStockCardBalQTY3 As String = "Update tbl_stockcard set bal_qty = bal_qty + " & Val(StrQTY) & "  where stock_no = '" & StrStockToEdit & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & StrDateKey & "'"

            ' The order matters: the absolute set runs first, then the increment, then the row
            ' update writes the passed balance back onto the moved row.
            EditDatabase(StrUpdateStockCardBalQTY2)
            EditDatabase(StrUpdateStockCardBalQTY3)

            ' Moves the row to the new date with the passed balance, after the two range updates
            ' have run.
            EditDatabase(StrUpdateStockCard2)
            EditDatabase(StrUpdateItemForNewCreated2)

        End If

    End Sub

    ''' <summary>
    ''' Removes a receipt. Balances from its date onward are reduced, the stock-card row is reduced
    ''' (property) or soft-deleted (stock), and a reversing issuance is recorded. The change is
    ''' queued for the online server when it is offline, property rows are soft-deleted locally and
    ''' online, and finally the tbl_items rows for this stock or property number under the PO are
    ''' soft-deleted.
    ''' </summary>
    Sub DeleteStockRecord(ByVal StrStock As String, ByVal StrDate As String, ByVal StrQTY As String,
                          ByVal StrPO As String, ByVal StrPropertyNo As String)

        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss")


        Dim StrProNum As String = "Select property_no from tbl_property where property_no = '" & StrPropertyNo & "'"

        ' Newest date across all stock-card rows, the upper bound for the balance shift.
        Dim StrSelectBalQTY As DataTable = LocalConnect("Select MAX(tbl_stockcard.date) from tbl_stockcard")

        ' Static, so an empty table reuses the previous call's date or the default date.
        Static tempDate As Date

        Dim tempDateStr As String = StrSelectBalQTY.Rows(0)(0).ToString

        If tempDateStr = "" Then

        Else
            tempDate = Convert.ToDateTime(tempDateStr)

        End If

        tempDateStr = tempDate.ToString("yyyy-MM-dd HH:mm:ss")

        ' Stock-card changes happen only when a stock number is given.
        If StrStock <> "" Then
            Dim StrSearchByDate As DataTable = LocalConnect("Select qty from tbl_stockcard where stock_no = '" & StrStock & "' and po_num = '" & StrPO & "' and tbl_stockcard.is_deleted = 0")

            ' Only live rows in the range are reduced; rows already soft-deleted keep their
            ' balances.
            Dim StrQuery As String = "Update tbl_stockcard set bal_qty = bal_qty - " & Val(StrQTY) & " where stock_no = '" & StrStock & "' and tbl_stockcard.is_deleted = 0 and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & tempDateStr & "'"

            EditDatabase(StrQuery)

            ' For property receipts the receipt row stays and only its quantity drops. A plain
            ' stock receipt row is soft-deleted.
            If StrPropertyNo <> "" Then
                Dim strQuery2 As String = "Update tbl_stockcard set qty = qty - " & Val(StrQTY) & " where stock_no = '" & StrStock & "' and tbl_stockcard.is_deleted = 0 and po_num = '" & StrPO & "' and ris is null"
                EditDatabase(strQuery2)
            Else
                Dim strQuery2 As String = "Update tbl_stockcard set is_deleted = 1 where stock_no = '" & StrStock & "' and po_num = '" & StrPO & "' and ris is null"
                EditDatabase(strQuery2)
            End If
            ' The negated quantity records the reversal through the issuance helper.
            RIS.AddStockRIS(StrStock, -Val(StrQTY), StrPropertyNo, StrPO)
            If OnlineServerConn() = False Then

                ' While offline, the negative quantity is queued in tbl_temp_items for
                ' UpdateItemsOnline to replay later.
                SaveTempItems(StrStock, -Val(StrQTY), "Add")

            Else

            End If
        End If

        ' Property removal runs independently of the stock branch, so a call with both numbers
        ' does both.
        If StrPropertyNo <> "" Then
            If OnlineServerConn() = False Then

                ' Offline: the local row is soft-deleted and given is_online = 1.
                Dim strquery1 As String = "Update tbl_property set is_deleted = 1, is_online = 1 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "'"

                EditDatabase(strquery1)

            Else

                ' Online: the server row is soft-deleted first, then the local row with is_online
                ' = 0. If the online call throws, the local update is not reached.
                Dim strQuery1 As String = "Update tbl_property set is_deleted = 1 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "'"
                Dim strOFFQuery As String = "Update tbl_property set is_deleted = 1, is_online = 0 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "'"

                EditOnlineDatabase(strQuery1)

                EditDatabase(strOFFQuery)

            End If
        End If

        ' An empty argument still becomes an "= ''" test, so items with an empty stock or property
        ' number under the same PO are soft-deleted too.
        Dim StrQueryItems As String = "Update tbl_items set is_deleted = 1 where (stock_no = '" & StrStock & "' or property_no = '" & StrPropertyNo & "') and po_num = '" & StrPO & "'"
        EditDatabase(StrQueryItems)


    End Sub

    'Search for date range.

    Function DisplayRecordByDate(ByVal StrFrom As String, ByVal StrTo As String, ByVal StrStockNo As String, ByVal StrRole As String) As String

        Dim StrDateFrom As String = String.Format(StrFrom, "yyyy-MM-dd hh:mm:ss")
        Dim StrDateTo As String = String.Format(StrTo, "yyyy-MM-dd hh:mm:ss")

        ' Only the exact role text "Administrator:", colon included, adds the last-edit columns.
        If StrRole = "Administrator:" Then
            Dim StrQueryAdmin As String = ("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units'," &
                                      " tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.ris, tbl_stockcard.po_num) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & StrStockNo & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_stockcard.is_deleted = 0 and 
                                      tbl_stockcard.date BETWEEN '" & StrFrom & "' AND '" & StrTo & "' group by ifnull(tbl_ris.ris_no, UUID()) order by date asc")

            ' The query is also run here, but the function returns the SQL text, not this table.
            Dim StrSearch As DataTable = LocalConnect(StrQueryAdmin)

            Return StrQueryAdmin
        Else
            Dim StrQueryUser As String = ("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units'," &
                                      " tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', coalesce(tbl_stockcard.ris, tbl_stockcard.po_num) as 'RIS # / PO #'" &
                                      " From tbl_items, tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on" &
                                      " tbl_stockcard.po_num = tbl_po_details.po_num where tbl_stockcard.stock_no = '" & StrStockNo & "'" &
                                      " And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_stockcard.is_deleted = 0 and tbl_stockcard.is_deleted = 0 and " &
                                      " tbl_stockcard.date BETWEEN '" & StrFrom & "' AND '" & StrTo & "' group by ifnull(tbl_ris.ris_no, UUID()) order by date asc")

            Dim StrSearch As DataTable = LocalConnect(StrQueryUser)

            Return StrQueryUser
        End If


    End Function

    ''' <summary>
    ''' Moves an issuance row from the date in IntDate to StrNewDate and sets its balance to the
    ''' last balance before the new date minus IntQTY. A previous balance of 40 and IntQTY of 6 give
    ''' 34.
    ''' </summary>
    Sub UpdateDateInStock(ByVal IntDate As String, ByVal StrNewDate As String, ByVal IntQTY As Integer, ByVal StrRIS As String, ByVal StrStockNo As String)

        ' Multi-table UPDATE against a one-row derived table. When no row precedes the new date
        ' the derived table is empty, and this statement changes nothing.
        Dim strQuery1 As String = "Update tbl_stockcard, (Select bal_qty from tbl_stockcard where stock_no = @p0 and tbl_stockcard.date < @p1 order by date desc limit 1) as prev_bal_qty set date = @p1, tbl_stockcard.bal_qty = prev_bal_qty.bal_qty - " & IntQTY & " where stock_no = @p0 and Date = @p2"

        ' Arguments fill @p0 stock number, @p1 new date and @p2 old date, in that order.
        EditDatabase(strQuery1, StrStockNo, StrNewDate, IntDate)

        ' MySQL's BETWEEN matches nothing when the first bound is later than the second, so this
        ' reduction only applies when the new date is after the old one.
        Dim strQuery2 As String = "Update tbl_stockcard set bal_qty = bal_qty - " & IntQTY & " where stock_no = '" & StrStockNo & "' and tbl_stockcard.date BETWEEN '" & IntDate & "' AND '" & StrNewDate & "'"
        EditDatabase(strQuery2)


    End Sub

    ''' <summary>
    ''' Clears the soft-delete flag on every tbl_items row with this stock number.
    ''' </summary>
    Sub RecoverDeletedItem(ByVal StrStock As String)
        Dim StrQuery As String = "Update tbl_items set is_deleted = " & 0 & " where stock_no = '" & StrStock & "'"
        EditDatabase(StrQuery)
    End Sub

    ''' <summary>
    ''' Returns search SQL rather than data; the caller runs it.
    ''' </summary>
    Function SearchItem(ByVal StrText As String, ByVal StrType As String) As String
        Dim strQuery As String

        ' Supply search matches the text anywhere in item, description, type or quantity, within
        ' live items that have a stock number.
        If StrType = "Supply" Then
            strQuery = ("Select qty as 'Available QTY',  unit as 'Unit', stock_no as 'Stock No.', " &
                                         " items as 'Items', description as 'Description'," &
                                         " type as 'Supply/ PPE Type',reorder_qty as 'Reorder Point'" &
                                         " from tbl_items where (items like '%" & StrText & "%' or description LIKE '%" & StrText & "%' or type like '%" & StrText & "%'" &
                                         " or qty like '%" & StrText & "%') and stock_no <> '' and is_deleted = 0")


            Return strQuery
        Else
            ' Property search filters deleted rows inside the subquery, so the unbracketed ORs
            ' outside only combine text matches over live properties.
            strQuery = ("Select p.qty as 'QTY', p.unit as 'Unit', p.property_no as 'Property No.', 
                                    p.ppe as 'Items', concat(p.desc ,' ', p.add_desc) 
                                    as 'Description', p.pro_type as 'Supply/ PPE Type', p.amount as 'Total Price'," &
                                         " p.date_acq as 'Date Acquired' from 
                                    (Select qty, unit , property_no,  ppe , tbl_property.desc , add_desc, pro_type, tbl_property.amount, date_acq from tbl_property 
                                    where is_deleted = 0) as p where property_no like '%" & StrText & "%' or ppe like '%" & StrText & "%' or 
                                    p.desc like '%" & StrText & "%' or add_desc like '%" & StrText & "%' or amount like '%" & StrText & "%' or pro_type 
                                    like '%" & StrText & "%'")
            Return strQuery
        End If

    End Function
    ''' <summary>
    ''' Re-saves an edited issuance. The difference between the stored and the new issued quantity
    ''' is added back to later balances and to the item total, then the row gets the new quantity.
    ''' </summary>
    Sub UpdateRIS(ByVal StrRIS As String, ByVal StrDate As String, ByVal StrStockNo As String, ByVal IntQTY As Integer, ByVal StrRemark As String, ByVal IntQTYBal As Integer, ByVal StrEditBy As String)

        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Dim tempQTY As Integer = IntQTY - Val(IntQTYBal)

        Dim StrSearchRIS As DataTable = LocalConnect("Select date , qty, bal_qty from tbl_stockcard where tbl_stockcard.ris = '" & StrRIS & "' 
                                                         and stock_no = '" & StrStockNo & "' and tbl_stockcard.is_deleted = 0")

        Dim PrevBalQty As Integer
        For Each row As DataRow In StrSearchRIS.Rows
            ' Stored issue of 10 and new quantity of 7 give 3, which is added to balances and the
            ' item quantity. With no matching row the value stays 0.
            PrevBalQty = Val(row.Item(1)) - IntQTY

            Exit For
        Next

        ' Balances from the issuance date up to the current time, both ends included, move by the
        ' difference.
        Dim StrUpdateStockCardBalQTY As String = "Update tbl_stockcard set bal_qty = bal_qty + " & PrevBalQty & " where stock_no = '" & StrStockNo & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & StrCurrentTime & "'"
        Dim StrUpdateItemForNewCreated As String = "Update tbl_items set qty = qty + " & PrevBalQty & " where stock_no = '" & StrStockNo & "'"
        Dim StrUpdateStockCard As String = "Update tbl_stockcard set qty = " & IntQTY & ",  
                                        remarks = '" & StrRemark & "', edit_by = '" & StrEditBy & "' where stock_no = '" & StrStockNo & "'
                                        And tbl_stockcard.ris = '" & StrRIS & "'"
        Dim StrUpdateRIS As String = "Update tbl_ris set last_edited_by = '" & StrEditBy & "'"

        ' The row update runs first; the difference was already computed from the old quantity, so
        ' the order does not change the amounts.
        EditDatabase(StrUpdateStockCard)
        EditDatabase(StrUpdateItemForNewCreated)
        EditDatabase(StrUpdateStockCardBalQTY)

    End Sub
    ''' <summary>
    ''' UNION removes duplicates, so a fund cluster used in both tables appears once.
    ''' </summary>
    Function ListFundCluster() As DataTable

        Dim StrSearchFund As DataTable = LocalConnect("Select distinct fund_cluster from tbl_stockcard where fund_cluster is not null union 
                                                select distinct tbl_property.fund_cluster from tbl_property where fund_cluster is not null")

        Return StrSearchFund
    End Function

    ''' <summary>
    ''' Items with stock-card rows under the given PO, joined to each item's stock-card data.
    ''' </summary>
    Function ListPO(ByVal StrPO As String) As DataTable

        Dim StrQuery As DataTable = LocalConnect("Select distinct b.stock_no as 'Stock No.', a.items as 'Item', a.description AS 'Description'," &
                                                   " a.type as 'Stock Type', a.unit as 'Unit', b.qty as 'QTY', b.amount as 'Total Amount'," &
                                                   " a.qty as 'Available QTY', a.reorder_qty as 'Reorder QTY', b.remarks as 'Remarks', b.supplier, b.fund_cluster" &
                                                   " From tbl_items a Left Join (Select c.stock_no, d.bal_qty , d.date, d.amount, d.remarks, d.po_num, d.qty" &
                                                   " , d.supplier, d.fund_cluster From (Select stock_no, max(date) MaxDate from tbl_stockcard group by stock_no) c " &
                                                   " Join tbl_stockcard d on c.stock_no = d.stock_no) b on a.stock_no = b.stock_no" &
                                                   " where b.po_num = '" & StrPO & "' and tbl_stockcard.is_deleted = 0")

        Return StrQuery
    End Function

    Function ListPODetails() As DataTable

        Dim strQuery As DataTable = LocalConnect("Select distinct po_num, supplier from tbl_stockcard where po_num is not null and tbl_stockcard.is_deleted = 0")

        Return strQuery

    End Function

    ''' <summary>
    ''' Looks up PO headers by PO number when no supplier is given, otherwise by supplier.
    ''' </summary>
    Function SelectPOSupplier(ByVal StrPO As String, ByVal StrSupplier As String) As DataTable

        If StrSupplier = "" Then
            Dim strQuery As DataTable = LocalConnect("Select distinct po_num, supplier, fund_cluster, req_officer, req_office from tbl_po_details where po_num = '" & StrPO & "' and tbl_po_details.is_deleted = 0")

            Return strQuery
        Else
            ' The supplier is wrapped in double quotes, which MySQL reads as a string literal
            ' unless ANSI_QUOTES mode is on.
            Dim strQuery As DataTable = LocalConnect("Select distinct po_num, supplier from tbl_po_details where supplier = """ & StrSupplier & """ and tbl_po_details.is_deleted = 0")

            Return strQuery
        End If


    End Function

    ''' <summary>
    ''' Lists what a PO delivered. Stock receipt rows come first, then properties under the PO that
    ''' have no stock number and no PAR number. The union takes its column names from the first
    ''' SELECT, so for properties 'Avail QTY' shows '1' and 'QTY' shows the property quantity.
    ''' </summary>
    Function ListStockPerPO(ByVal StrPO As String) As DataTable

        Dim StrQuery As DataTable = LocalConnect("Select tbl_stockcard.stock_no as 'Stock No', tbl_items.items as 'Item', tbl_items.description as 'Desc', 
                                                    tbl_items.type as 'Stock Type', tbl_items.unit as 'Unit', tbl_items.qty as 'Avail QTY', tbl_stockcard.qty as 'QTY',
                                                    tbl_stockcard.total_price as 'Total Price', tbl_stockcard.remarks as 'Remarks' from tbl_stockcard right join 
                                                    tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.po_num = '" & StrPO & "' and 
                                                    tbl_stockcard.ris is null and tbl_stockcard.is_deleted = 0 union select tbl_property.property_no, tbl_property.ppe, tbl_property.desc, 
                                                    tbl_property.pro_type, tbl_property.unit,'1', tbl_property.qty, tbl_property.amount, '' from tbl_property left join 
                                                    tbl_transfer on tbl_property.property_no <> tbl_transfer.property_no where tbl_property.po_num = '" & StrPO & "' 
                                                    and tbl_property.is_deleted = 0  and tbl_property.stock_no = '' and tbl_property.par_no is null ")

        Return StrQuery
    End Function

    ''' <summary>
    ''' Items whose stock-card rows include issuances (ris not null).
    ''' </summary>
    Function ListIssuedItem() As DataTable

        Dim StrQuery As DataTable = LocalConnect("Select distinct b.stock_no as 'Stock No.', a.items as 'Item', a.description AS 'Description'," &
                                                   " a.type as 'Stock Type', a.unit as 'Unit', a.qty as 'QTY', b.amount as 'Total Amount'," &
                                                   " b.bal_qty as 'Available QTY', a.reorder_qty as 'Reorder QTY', b.remarks as 'Remarks', b.fund_cluster" &
                                                   " From tbl_items a Left Join (Select c.stock_no, d.bal_qty , d.date, d.amount, d.remarks, d.ris, " &
                                                   " d.fund_cluster, d.is_deleted From (Select stock_no, max(date) MaxDate from tbl_stockcard group by stock_no) c " &
                                                   " Join tbl_stockcard d on c.stock_no = d.stock_no) b on a.stock_no = b.stock_no" &
                                                   " where b.ris is not null and b.is_deleted = 0")

        Return StrQuery
    End Function

    ''' <summary>
    ''' When no stock number is chosen, it is looked up from item name and description; if several
    ''' rows match, the last one read wins.
    ''' </summary>
    Function SelectIssuedItem(ByVal StrStockNo As String, ByVal StrPPE As String, ByVal StrDesc As String) As DataTable
        If StrStockNo = "" Or StrStockNo = "--None--" Then
            Dim StrSearchNo As DataTable = LocalConnect("Select stock_no from tbl_items where items = @p0 and description = @p1 And stock_no <> '' and is_deleted = 0", StrPPE, StrDesc)

            ' If nothing matches, the stock number keeps its "" or "--None--" value, and the query
            ' below finds no rows.
            For Each row As DataRow In StrSearchNo.Rows
                StrStockNo = row.Item(0).ToString()
            Next

            ' Both branches run the same query once the stock number is known.
            Dim strQuery As DataTable = LocalConnect("Select distinct b.stock_no as 'Stock No.', a.items as 'Item', a.description AS 'Description'," &
                                                   " a.type as 'Stock Type', a.unit as 'Unit', b.amount as 'Total Amount'," &
                                                   " b.qty as 'Available QTY', a.reorder_qty as 'Reorder QTY', b.remarks as 'Remarks', b.fund_cluster" &
                                                   " From tbl_items a Left Join (Select c.stock_no, d.qty , d.date, d.amount, d.remarks, d.ris, " &
                                                   " d.fund_cluster, d.is_deleted From (Select stock_no, max(date) MaxDate from tbl_stockcard group by stock_no) c " &
                                                   " Join tbl_stockcard d on c.stock_no = d.stock_no) b on a.stock_no = b.stock_no" &
                                                   " where b.fund_cluster is not null and b.stock_no = @p0 and b.is_deleted = 0", StrStockNo)

            Return strQuery
        Else
            Dim StrSearchFund As DataTable = LocalConnect("Select distinct b.stock_no as 'Stock No.', a.items as 'Item', a.description AS 'Description'," &
                                                   " a.type as 'Stock Type', a.unit as 'Unit', b.amount as 'Total Amount'," &
                                                   " b.qty as 'Available QTY', a.reorder_qty as 'Reorder QTY', b.remarks as 'Remarks', b.fund_cluster" &
                                                   " From tbl_items a Left Join (Select c.stock_no, d.qty , d.date, d.amount, d.remarks, d.ris, " &
                                                   " d.fund_cluster, d.is_deleted From (Select stock_no, max(date) MaxDate from tbl_stockcard group by stock_no) c " &
                                                   " Join tbl_stockcard d on c.stock_no = d.stock_no) b on a.stock_no = b.stock_no" &
                                                   " where b.fund_cluster is not null and b.stock_no = @p0 and b.is_deleted = 0", StrStockNo)

            Return StrSearchFund

        End If
    End Function

    ''' <summary>
    ''' Changes supplier, PO, fund and date on the stock-card rows and property rows that were filed
    ''' under the original PO. Each part runs only when its number is given.
    ''' </summary>
    Sub UpdatePODetails(ByVal StrDate As String, ByVal StrSupplier As String, ByVal StrPO As String, ByVal StrFund As String, ByVal StrInitialPO As String, ByVal StrStockNo As String, ByVal StrProNum As String)

        If StrStockNo = "" Then
        Else
            Dim StrUpdateStockCard As String = "Update tbl_stockcard set supplier = """ & StrSupplier & """, po_num = '" & StrPO & "', 
                                        fund_cluster = '" & StrFund & "', tbl_stockcard.date = '" & StrDate & "'
                                        where stock_no = '" & StrStockNo & "' And tbl_stockcard.po_num = '" & StrInitialPO & "'"

            EditDatabase(StrUpdateStockCard)

        End If

        If StrProNum = "" Then
        Else
            Dim StrUpdateProperty As String = "Update tbl_property set supplier = """ & StrSupplier & """, po_num = '" & StrPO & "', 
                                        fund_cluster = '" & StrFund & "', tbl_property.date_acq = '" & StrDate & "'
                                        where property_no = '" & StrProNum & "' And tbl_property.po_num = '" & StrInitialPO & "'"

            EditDatabase(StrUpdateProperty)
        End If



    End Sub

    ''' <summary>
    ''' Returns the stock-card SQL for one stock number; administrators get the last-edit columns.
    ''' Unlike DisplayStockCard, it filters deleted stock-card rows and puts the RIS number before
    ''' the PO number.
    ''' </summary>
    Function CMDDisplayStockCard(ByVal StrStockNo As String, ByVal StrRole As String) As String

        If StrRole = "Administrator:" Then

            Dim StrQueryCMD As String = ("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units'," &
                                      " tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', IFNULL(tbl_stockcard.ris, tbl_stockcard.po_num) as 'RIS # / PO #', 
                                      tbl_stockcard.edit_by as 'Last Edit By', tbl_stockcard.edit_date as 'Last Edit Date' From tbl_items, tbl_stockcard left join 
                                      tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where 
                                      tbl_stockcard.stock_no = '" & StrStockNo & "' And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_stockcard.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date asc")

            Return StrQueryCMD
        Else
            Dim StrQueryUserCMD As String = ("select distinct tbl_stockcard.date as 'Date', tbl_po_details.supplier as 'Suppliers', tbl_stockcard.qty as 'QTY', tbl_items.unit as 'Units'," &
                                      " tbl_ris.office as 'Office', tbl_stockcard.bal_qty as 'Balance QTY', IFNULL(tbl_stockcard.ris, tbl_stockcard.po_num) as 'RIS # / PO #'" &
                                      " From tbl_items, tbl_stockcard left join tbl_ris on tbl_stockcard.ris = tbl_ris.ris_no left join tbl_po_details on" &
                                      " tbl_stockcard.po_num = tbl_po_details.po_num where tbl_stockcard.stock_no = '" & StrStockNo & "'" &
                                      " And tbl_items.stock_no = tbl_stockcard.stock_no and tbl_stockcard.is_deleted = 0 group by ifnull(tbl_ris.ris_no, UUID()) order by date asc")

            Return StrQueryUserCMD
        End If

    End Function

    ''' <summary>
    ''' Updates the header fields of one RIS. Only the office text has its single quotes doubled.
    ''' </summary>
    Sub UpdateRISDetails(ByVal StrFund As String, ByVal StrPO As String, ByVal StrRIS As String, ByVal StrDate As String, ByVal StrRequested As String, ByVal StrOffice As String, ByVal StrIssued As String, ByVal StrReceived As String, ByVal StrSupplier As String, ByVal StrEditedBy As String)

        Dim strUpdateRIS As String = "Update tbl_ris set po = '" & StrPO & "', tbl_ris.date = '" & StrDate & "' , 
                                      issued_by = '" & StrIssued & "' , received_by = '" & StrReceived & "' , 
                                      last_edit_by = '" & StrEditedBy & "', office = '" & StrOffice.Replace("'", "''") & "' where ris_no = '" & StrRIS & "'"

        EditDatabase(strUpdateRIS)

    End Sub

    ''' <summary>
    ''' Items under a PO, found through either their stock-card rows or their property rows. Unit
    ''' price is the property amount when one exists, else item amount divided by quantity; a
    ''' quantity of 0 gives NULL in MySQL.
    ''' </summary>
    Function ListItemUnderPO(ByVal StrPONum As String) As DataTable
        Dim strQuery As DataTable = LocalConnect("Select distinct tbl_items.property_no as 'Property No', tbl_items.stock_no as 'Stock No', tbl_items.items as 'Item',  
                                                tbl_items.description as 'Desc', tbl_property.add_desc as 'Additional Description', tbl_items.type as 'Stock Type', 
                                                tbl_property.pro_type as 'Property Type', tbl_items.unit as 'Unit', tbl_items.reorder_qty as 'ReOrder QTY', 
                                                tbl_items.qty as 'QTY', if(tbl_property.property_no is not null, tbl_property.amount ,(tbl_items.amount/tbl_items.qty)) 
                                                as 'Unit Price', tbl_items.remarks as 'Remarks' from tbl_items left join tbl_stockcard on tbl_items.stock_no = tbl_stockcard.stock_no left join
                                                tbl_property on tbl_items.property_no = tbl_property.property_no
                                                where (tbl_stockcard.po_num = '" & StrPONum & "' or tbl_property.po_num = '" & StrPONum & "') and tbl_items.is_deleted <> 1")

        Return strQuery
    End Function

    Sub DeleteUnderPONum(ByVal StrPONum As String)
    End Sub

    ''' <summary>
    ''' Live stock-card rows for a stock number, used as an existence check.
    ''' </summary>
    Function SearchStockNoOnly(ByVal StrStockNo As String) As DataTable
        Dim StrQuery As DataTable = LocalConnect("Select stock_no from tbl_stockcard where stock_no = '" & StrStockNo & "' and tbl_stockcard.is_deleted = 0")
        Return StrQuery
    End Function

    ''' <summary>
    ''' Backs out every stock-card row of a PO: each row's quantity is subtracted from its item
    ''' total and from that PO's balances between the delivery date and now.
    ''' </summary>
    Sub EditPODetails(ByVal StrPO As String)
        Dim StrQuery As DataTable = LocalConnect("Select tbl_stockcard.po_num, tbl_stockcard.stock_no, tbl_stockcard.qty, tbl_po_details.del_date from tbl_stockcard 
                                                left join tbl_po_details on tbl_stockcard.po_num = tbl_po_details.po_num where tbl_stockcard.po_num = '" & StrPO & "' and tbl_po_details.is_deleted = 0")

        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss")

        ' The inner join condition on tbl_po_details.is_deleted means rows whose PO has no header
        ' are not backed out.
        For Each row As DataRow In StrQuery.Rows
            Dim StrSTockNo As String = row.Item(1).ToString()
            Dim StrDate As String = row.Item(3).ToString()
            Dim IntQTY As String = row.Item(2).ToString()
            ' Only rows of the same PO inside the date range are reduced, not later rows of other
            ' POs.
            Dim StrUpdateStockCardBalQTY As String = "Update tbl_stockcard set bal_qty = bal_qty - " & Val(IntQTY) & " where stock_no = '" & StrSTockNo & "' and tbl_stockcard.date BETWEEN '" & StrDate & "' AND '" & StrCurrentTime & "' and tbl_stockcard.po_num = '" & StrPO & "'"

            Dim strQuery2 As String = "Update tbl_items set qty = qty - " & Val(IntQTY) & " where stock_no = '" & StrSTockNo & "'"
            EditDatabase(strQuery2)

            EditDatabase(StrUpdateStockCardBalQTY)
        Next
    End Sub

    Function ListStockPerRIS(ByVal StrRIS As String) As DataTable

        Dim StrQuery As DataTable = LocalConnect("Select tbl_stockcard.stock_no as 'Stock No', tbl_items.items as 'Item', tbl_items.description as 'Desc', 
                                                    tbl_items.type as 'Stock Type', tbl_items.unit as 'Unit', tbl_items.qty as 'Avail QTY', tbl_stockcard.qty as 'QTY', 
                                                    tbl_stockcard.total_price as 'Total Price', tbl_stockcard.remarks as 'Remarks' from tbl_stockcard right join 
                                                    tbl_items on tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.ris = '" & StrRIS & "' and tbl_stockcard.is_deleted = 0")
        Return StrQuery
    End Function

    ''' <summary>
    ''' Pushes a local item change to the online server: quantity is added when the campus already
    ''' has the item, otherwise the item is inserted. The local queue entries for the stock number
    ''' are deleted only after the online write succeeds.
    ''' </summary>
    Sub SaveItemsOnline(ByVal StrStock As String, ByVal IntQty As Integer, ByVal StrDesc As String, ByVal StrItem As String, ByVal StrType As String, ByVal StrUnit As String)
        Try
            Dim StrCampus As String = frmMain.tssCampus.Text
            ' The campus comes from the main form's status text and limits the lookup to that
            ' campus's rows.
            Dim StrOnlineItems As DataTable = OnlineConnect("Select * from tbl_items where stock_no = '" & StrStock & "' and campus = '" & StrCampus & "'")

            Dim StrUpdateitems As String = "Update tbl_items set qty = qty + " & IntQty & " where stock_no = '" & StrStock & "' and campus = '" & frmMain.tssCampus.Text & "'"
            Dim StrExportToItemsOff As String = "Insert into tbl_items (stock_no, items, description, type, qty, unit, is_deleted) values ('" & StrStock & "', '" & StrItem & "', '" & StrDesc & "',
                                                '" & StrType & "', " & IntQty & ", '" & StrUnit & "', 0)"
            Dim StrTempCleaner As String = "Delete from tbl_temp_items where stock_no = '" & StrStock & "'"

            ' An existing online row gets the quantity added; a new one is inserted without a
            ' campus value.
            If StrOnlineItems.Rows.Count > 0 Then
                Try
                    ' An online failure returns at once and keeps the tbl_temp_items rows for a
                    ' later retry.
                    EditOnlineDatabase(StrUpdateitems)

                Catch ex As Exception
                    Exit Sub

                End Try

                ' Clears every queued row for this stock number, not just one.
                EditDatabase(StrTempCleaner)

            Else
                Try
                    EditOnlineDatabase(StrExportToItemsOff)

                Catch ex As Exception

                    Exit Sub
                End Try

                EditDatabase(StrTempCleaner)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Function SavePropertyOnline(ByVal StrProperty As String, ByVal StrStock As String, ByVal StrPPE As String, ByVal StrDesc As String, ByVal StrAddDesc As String, ByVal IntQTY As Integer, ByVal IntAmount As Integer, ByVal StrUnit As String, ByVal StrSupplier As String, ByVal StrProType As String, ByVal StrDateAcq As String, ByVal StrFund As String, ByVal StrLife As String, ByVal StrRemarks As String, ByVal StrPO As String, ByVal StrPAR As String, ByVal StrRLSDDP As String, ByVal StrCampus As String) As Boolean

        Try


            Dim StrInsertPro As String = "Insert into tbl_property (property_no, stock_no, ppe, desc, add_desc, qty, amount, unit, supplier, pro_type, date_acq, fund_cluster, life_span, remarks, po_num, par_no, RLSDDP_no, campus, is_deleted)"

            Dim StrTempPropertyCleaner As String = "Delete from tbl_temp_property where property_no = '" & StrProperty & "'"
            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Queues a quantity change in tbl_temp_items for UpdateItemsOnline to replay; a negative
    ''' quantity records a reduction.
    ''' </summary>
    Sub SaveTempItems(ByVal StrStock As String, ByVal IntQty As Integer, ByVal StrOperation As String)
        Dim StrInsertTempItems As String = "Insert into tbl_temp_items (stock_no, qty) values ('" & StrStock & "' , '" & IntQty & "')"
        EditDatabase(StrInsertTempItems)
    End Sub

    ''' <summary>
    ''' Replays queued quantity changes to the online server, oldest first. A row whose operation is
    ''' "Delete" subtracts its quantity and any other row adds it, so a queued negative quantity
    ''' reduces stock.
    ''' </summary>
    Sub UpdateItemsOnline()
        Dim StrItems As DataTable = LocalConnect("Select stock_no, qty, operation, id from tbl_temp_items order by date asc")

        ' Static, so the count keeps growing across calls for as long as the program runs.
        Static failures As Integer = 0

        ' Each queue row is removed only after its online update succeeds; a failure leaves it for
        ' the next run.
        For Each row In StrItems.Rows
            Dim StrOp As String = row(2).ToString()
            Dim StrStockNo As String = row(0).ToString()
            Dim IntQty As Integer = Val(row(1).ToString())
            Dim StrID As String = row(3).ToString()
            ' Only the exact text "Delete" subtracts; every other value takes the add path.
            If StrOp = "Delete" Then

                Try
                    Dim StrUpdateItems As String = "Update tbl_items set qty = qty - " & IntQty & " where stock_no = '" & StrStockNo & "'"
                    OnlineConnect(StrUpdateItems)

                    ' The queue row is deleted by its id, so other pending rows for the same stock
                    ' number stay queued.
                    Dim StrDelTempItem As String = "Delete from tbl_temp_items where id = '" & StrID & "'"
                    LocalConnect(StrDelTempItem)
                Catch ex As Exception
                    failures = failures + 1
                End Try

            Else
                Try
                    Dim StrUpdateItems As String = "Update tbl_items set qty = qty + " & IntQty & " where stock_no = '" & StrStockNo & "'"
                    OnlineConnect(StrUpdateItems)

                    Dim StrDelTempItem As String = "Delete from tbl_temp_items where id = '" & StrID & "'"
                    LocalConnect(StrDelTempItem)
                Catch ex As Exception
                    failures = failures + 1
                End Try

            End If

        Next
        If failures > 0 Then

        Else

        End If

    End Sub

    ''' <summary>
    ''' Deletes a receipt on the online server. When the server call fails, it falls back to queuing
    ''' the change or to flagging the local property row.
    ''' </summary>
    Sub DeleteItemsOnline(ByVal StrStock As String, ByVal StrDate As String, ByVal StrQTY As String,
                          ByVal StrPO As String, ByVal StrPropertyNo As String, ByVal StrCampus As String)

        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss")

        ' Stock-only removals reduce the online item quantity.
        If StrStock <> "" And StrPropertyNo = "" Then

            Dim StrUpdateItems As String = "Update tbl_items set qty = qty - " & Val(StrQTY) & " where stock_no = '" & StrStock & "'"

            Try
                EditOnlineDatabase(StrUpdateItems)

            Catch ex As Exception

                ' On failure, the reduction is queued as a negative quantity for
                ' UpdateItemsOnline.
                SaveTempItems(StrStock, -Val(StrQTY), "Add")
            End Try

        End If

        ' Property removals are soft-deleted online for this campus and then locally.
        If StrPropertyNo <> "" Then
            Dim StrDelPropertyOnline As String = "Update tbl_property set is_deleted = 1 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "' and campus = '" & StrCampus & "' "
            Dim StrDelPropertyOff As String = "Update tbl_property set is_deleted = 1 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "'"
            Dim StrDelPropertyOffOnBackup As String = "Update tbl_property set is_deleted = 1, is_online = 1 where property_no = '" & StrPropertyNo & "' and po_num = '" & StrPO & "'"
            Try

                ' If the online call throws, the local update is skipped and the Catch marks the
                ' local row deleted with is_online = 1 instead.
                EditOnlineDatabase(StrDelPropertyOnline)
                EditDatabase(StrDelPropertyOff)

            Catch ex As Exception

                ' This also runs when the online update succeeded but the local one threw.
                EditDatabase(StrDelPropertyOffOnBackup)

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shifts the balance of every live row dated strictly after StrDate by IntDiff; the row at
    ''' StrDate itself is left unchanged.
    ''' </summary>
    Sub EditStockCard(ByVal StrStockNo As String, ByVal StrDate As String, ByVal IntDiff As Integer)
        Dim StrSelectLastRecord As DataTable = LocalConnect("SELECT date, bal_qty FROM tbl_stockcard where stock_no = '" & StrStockNo & "' and date <= '" & StrDate & "' and tbl_stockcard.is_deleted = 0 order by date desc")
        Dim StrSelectALLBalQTY As DataTable = LocalConnect("SELECT date, bal_qty FROM tbl_stockcard where stock_no = '" & StrStockNo & "' and tbl_stockcard.is_deleted = 0 order by date desc")
        Dim CurrentTime As Date = Date.Now
        Dim StrCurrentTime As String = CurrentTime.ToString("yyyy-MM-dd HH:mm:ss")
        ' The strict ">" means a change entered on the same date as an existing row does not move
        ' that row's balance.
        Dim StrUpdateQty As String = "Update tbl_stockcard set bal_qty = bal_qty + " & IntDiff & " where stock_no = '" & StrStockNo & "' and date > '" & StrDate & "' and is_deleted = 0"
        Dim StrUpdateCurrentQTY = "Update tbl_stockcard set qty = qty + " & IntDiff & " where stock_no = '" & StrStockNo & "' and date > '" & StrDate & "' and is_deleted = 0"

        EditDatabase(StrUpdateQty)

    End Sub

    ''' <summary>
    ''' Adds IntDiff to an item's quantity locally, and online as well when the server is reachable.
    ''' </summary>
    Sub UpdateItemQty(ByVal StrStock As String, ByVal IntDiff As Integer)

        If OnlineServerConn() = True Then


            Dim StrUpdateItems As String = "Update tbl_items set tbl_items.qty = qty + " & IntDiff & " Where tbl_items.stock_no = '" & StrStock & "'"

            ' The online update runs first; if it throws, the local update is not reached and the
            ' exception goes to the caller.
            EditOnlineDatabase(StrUpdateItems)

            EditDatabase(StrUpdateItems)


        Else

            Dim StrUpdateItems As String = "Update tbl_items set tbl_items.qty = qty + " & IntDiff & " Where tbl_items.stock_no = '" & StrStock & "'"
            EditDatabase(StrUpdateItems)

        End If

    End Sub

    ''' <summary>
    ''' Reduces the campus's online item quantity and soft-deletes the property row. Any failure is
    ''' swallowed, and if the first statement fails the second does not run.
    ''' </summary>
    Sub DeleteItemOnline(ByVal StrStock As String, ByVal IntQTY As Integer, ByVal StrPO As String, ByVal StrPropertyNo As String, ByVal StrCampus As String)

        Try
            Dim StrUpdateItems As String = "Update tbl_items set qty = qty - " & IntQTY & " where stock_no = '" & StrStock & "' and campus = '" & StrCampus & "'"
            Dim StrUpdatePro As String = "Update tbl_property set is_deleted = 1 where property_no = '" & StrPropertyNo & "' and campus = '" & StrCampus & "'"

            ' Both statements are filtered by campus, so other campuses' rows are untouched.
            EditOnlineDatabase(StrUpdateItems)
            EditOnlineDatabase(StrUpdatePro)

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Generates a new stock number from a code. The first 4 characters are dropped, then the 2
    ''' characters at positions 4 and 5 of the rest, and "-n" is appended with the smallest n not
    ''' already used in tbl_items. For example, "ABCD1234XY56" gives "123456" and then "123456-1",
    ''' or "123456-2" if "-1" is taken.
    ''' </summary>
    Function StockNo(ByVal StrCode As String) As String
        ' The code must be at least 10 characters long: 4 are removed here and 6 more must remain
        ' for the next Remove, or an ArgumentOutOfRangeException is thrown.
        Dim str1 = StrCode.Remove(0, 4)
        Dim str2 = str1.Remove(4, 2)

        Dim refnum As DataTable = LocalConnect("Select stock_no from tbl_items")

        '11/12/2018 auto generated order no.

        Static tempId As String
        Dim boolCheck As Boolean = False
        Dim count As Integer = 0

        ' Tries "-1", "-2" and so on until a candidate matches no stock number in the table.
        While boolCheck = False
            count = count + 1
            tempId = str2 & "-" & count.ToString()


            ' An empty tbl_items accepts the first candidate, "-1".
            If refnum.Rows.Count < 1 Then
                boolCheck = True

            Else

                Dim counts As Integer = 0
                For Each row In refnum.Rows
                    counts = counts + 1

                    Dim num As String = row(0).ToString

                    ' A match rejects the candidate and starts the next one. Reaching the last row
                    ' without a match accepts it, because the equality test runs before the
                    ' end-of-rows test.
                    If tempId = num Then
                        boolCheck = False
                        Exit For

                    ElseIf refnum.Rows.Count - 1 < counts Then
                        ' The counter reaching the row count means every row was compared without
                        ' a match.
                        boolCheck = True
                        Exit For

                    Else

                    End If


                Next

            End If
        End While

        ' tempId is Static, but every call overwrites it before returning, so the result depends
        ' only on this call's code and table contents.
        Return tempId
    End Function


End Class
