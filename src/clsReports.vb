''' <summary>
''' Fills Excel workbooks kept in a report folder under the user's Documents with rows taken from
''' form grids, a passed DataTable, or a database query, and then leaves Excel open and visible for
''' the user. The first three methods start their own Excel instances through late-bound
''' CreateObject and keep local object variables, so on error they quit Excel and rethrow to the
''' caller. StockSummary instead uses the class-level fields with typed interop, shows failures in a
''' message box, and always hands the COM objects to ReleaseObject.
''' </summary>
Public Class clsReports
    Private xlApp, xlWorkBook, xlWorkSheet As Object
    Sub DisplayReport()
        Dim xlApp, xlWorkBook, xlWorkSheet As Object
        Dim i, j As Integer
        ' x is incremented before each write, so the first grid row lands on sheet row 8 and the
        ' rows above stay as the template's header.
        Dim x As Integer = 7
        ' Path.Combine with one argument returns it unchanged, so the folder is simply the
        ' Documents path with the subfolder name appended.
        Dim path As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")
        xlApp = CreateObject("Excel.Application")
        Try
        xlWorkBook = xlApp.Workbooks.Open(path & "\SummaryRIS.xlsx")
        xlWorkSheet = xlWorkBook.WorkSheets(1)
        With xlWorkSheet
            ' Grid row i-1 goes to sheet row x; grid cell 0 goes to column A and cell j goes to
            ' column j+1.
            For i = 1 To frmSummaryRIS.DGSummary.RowCount
                x = x + 1
                .cells(x, 1) = frmSummaryRIS.DGSummary.Rows(i - 1).Cells(0).Value
                For j = 1 To frmSummaryRIS.DGSummary.Columns.Count - 1
                    .cells(x, j + 1) = frmSummaryRIS.DGSummary.Rows(i - 1).Cells(j).Value
                Next
            Next
        End With
        Catch
            ' Quitting keeps a hidden Excel process from staying alive after a failed open or
            ' write; Throw then passes the original error up.
            xlApp.Quit()
            Throw
        End Try
        ' Excel is shown only after every row is written; the workbook is neither saved nor
        ' closed.
        xlApp.Visible = True
    End Sub
    Sub DisplayRIS()
        Dim xlApp, xlWorkBook, xlWorkSheet As Object
        Dim i, j As Integer
        ' Starting at 12 makes the first record row 13.
        Dim x As Integer = 12
        Dim path As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")
        xlApp = CreateObject("Excel.Application")
        Try
        xlWorkBook = xlApp.Workbooks.Open(path & "\RIS.xlsx")
        xlWorkSheet = xlWorkBook.WorkSheets(1)
        Dim count As Integer = frmRIS.dgRecord.RowCount
        With xlWorkSheet
            For i = 1 To count
                x = x + 1
                .cells(x, 1) = frmRIS.dgRecord.Rows(i - 1).Cells(0).Value.ToString
                For j = 1 To frmRIS.dgRecord.Columns.Count - 1
                    ' Grid column 4 holds a Boolean that the sheet shows as two mark columns: True
                    ' puts "x" in sheet column 5, anything else puts it in column 6.
                    If j = 4 Then
                        If frmRIS.dgRecord.Rows(i - 1).Cells(j).Value = True Then
                            .cells(x, j + 1) = "x"
                        Else
                            .cells(x, j + 2) = "x"
                        End If
                    Else
                        ' Columns after 4 shift right by one more to skip the second mark column,
                        ' so grid column 5 writes to sheet column 7 while column 3 still writes to
                        ' column 4.
                        .cells(x, If(j > 4, j + 2, j + 1)) = frmRIS.dgRecord.Rows(i - 1).Cells(j).Value.ToString
                    End If
                Next
            Next
        End With
        Catch
            xlApp.Quit()
            Throw
        End Try
        xlApp.Visible = True
    End Sub
    Sub SummaryPAR(ByVal IntRow As Integer, ByVal DTSummaryPAR As DataTable)
        Dim xlApp, xlWorkBook, xlWorkSheet As Object
        Dim i, j As Integer
        ' Rows are written from sheet row 9 down; IntRow must not exceed DTSummaryPAR's row count,
        ' or the row lookup throws and Excel is quit.
        Dim x As Integer = 8
        Dim path As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")
        xlApp = CreateObject("Excel.Application")
        Try
        xlWorkBook = xlApp.Workbooks.Open(path & "\SummaryPAR.xlsx")
        xlWorkSheet = xlWorkBook.WorkSheets(1)
        With xlWorkSheet
            For i = 1 To IntRow
                x = x + 1
                .cells(x, 1) = DTSummaryPAR.Rows(i - 1).Item(0).ToString
                For j = 1 To DTSummaryPAR.Columns.Count - 1
                    .cells(x, j + 1) = DTSummaryPAR.Rows(i - 1).Item(j).ToString
                Next
            Next
        End With
        Catch
            xlApp.Quit()
            Throw
        End Try
        xlApp.Visible = True
    End Sub
    Sub StockSummary(ByVal IntRows As Integer, ByVal DTSupply As DataTable, ByVal StrType As String)
        Dim path As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")
        Dim qrySummary As String
        ' "Supply" selects the supply list and template; any other StrType value produces the
        ' property list.
        If StrType = "Supply" Then
            ' The order of the selected columns fixes the sheet layout, since column j is written
            ' to sheet column j+2.
            qrySummary = "Select distinct qty as 'Available QTY', " _
                & " unit as 'Unit', stock_no as 'Stock No.', " _
                & " items as 'Items', description as 'Description', type as 'Supply/ PPE Type',reorder_qty as 'Reorder Point' " _
                & "from tbl_items where stock_no <> '' and is_deleted = 0"
            Dim DTStock As DataTable = LocalConnect(qrySummary)
            Dim x As Integer
            Try
                xlApp = New Microsoft.Office.Interop.Excel.Application
                xlWorkBook = xlApp.Workbooks.Open(path & "\SupplyList.xltx")
                xlWorkSheet = xlWorkBook.Worksheets(1)
                With xlWorkSheet
                    ' Each row gets a running number (i+1) in column A, starting at sheet row 8;
                    ' for example, the third record goes to row 10 with number 3.
                    x = 8
                    For i = 0 To DTStock.Rows.Count - 1
                        .Cells(x, 1) = i + 1
                        For j = 0 To DTStock.Columns.Count - 1
                            .Cells(x, j + 2) = DTStock.Rows(i).Item(j).ToString
                        Next
                        x = x + 1
                    Next
                End With
                xlApp.Visible = True
            Catch ex As Exception
                ' Errors are reported to the user here and not rethrown, so the caller carries on
                ' after a failed export.
                MsgBox("An error occurred: " & ex.Message, MsgBoxStyle.Information, "Export to Excel Failed.")
                If (xlApp IsNot Nothing) Then
                    xlApp.Quit()
                End If
            Finally
                If (xlApp IsNot Nothing) Then
                    ' This runs on success too; it drops the COM references, while Quit is called
                    ' only in the error path.
                    ReleaseObject(xlWorkSheet)
                    ReleaseObject(xlWorkBook)
                    ReleaseObject(xlApp)
                End If
            End Try
        Else
            ' Description joins the main and additional descriptions with a space, and only rows
            ' with no RLSDDP_no are listed.
            Dim qrySummary1 As String = "Select qty as 'QTY', unit as 'Unit', property_no as 'Property No.', " _
            & " ppe as 'Items', CONCAT(COALESCE(NULLIF(tbl_property.desc, ''), ''), ' ', COALESCE(add_desc, '')) AS Description, " _
                & " pro_type as 'Supply/ PPE Type', tbl_property.amount as 'Total Price', date_acq as 'Date Acquired' from tbl_property where is_deleted = 0 and RLSDDP_no is null"

            Dim DTStock As DataTable = LocalConnect(qrySummary1)
            Dim y As Integer
            Try
                xlApp = New Microsoft.Office.Interop.Excel.Application
                xlWorkBook = xlApp.Workbooks.Open(path & "\PPEList.xltx")
                xlWorkSheet = xlWorkBook.Worksheets(1)
                With xlWorkSheet
                    y = 8
                    For i = 0 To DTStock.Rows.Count - 1
                        .Cells(y, 1) = i + 1
                        For j = 0 To DTStock.Columns.Count - 1
                            .Cells(y, j + 2) = DTStock.Rows(i).Item(j).ToString
                        Next
                        y = y + 1
                    Next
                End With
                xlApp.Visible = True
            Catch ex As Exception
                MsgBox("An error occurred: " & ex.Message, MsgBoxStyle.Information, "Export to Excel Failed.")
                If (xlApp IsNot Nothing) Then
                    xlApp.Quit()
                End If
            Finally
                If (xlApp IsNot Nothing) Then
                    ReleaseObject(xlWorkSheet)
                    ReleaseObject(xlWorkBook)
                    ReleaseObject(xlApp)
                End If
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Any failure to release is swallowed; obj is passed ByVal, so setting it to Nothing clears
    ''' only the local copy, and GC.Collect runs on every call.
    ''' </summary>
    Private Sub ReleaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

End Class
