' Shows properties of a chosen type and fund cluster in a grid, 15 rows at a time, and copies the
' shown rows into an Excel report template. The search handler builds the adapter, dataset and
' offset that the next and previous buttons reuse to refetch pages. Export is enabled only after a
' search returns fewer than 15 rows, and it reads from the grid rather than the database.
Imports MySql.Data.MySqlClient

Public Class frmRPCPPE
    ''' <summary>
    ''' The adapter, dataset and row offset are created by the search handler and shared with both
    ''' paging buttons, so those buttons depend on a search having run first.
    ''' </summary>
    Private pagingAdapter As MySqlDataAdapter
    Private pagingDS As DataSet
    Private scrollVal As Integer
    Dim Properties As New clsProperty
    Dim ProType As New clsPropertyType
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' The label stays empty when the type has no match.
        Dim cl As String = ""
        Dim excel_app, workbooks, worksheets
        ' Starts at 9 and is increased before each write, so the first grid row lands on sheet row
        ' 10.
        Dim rows_num As Integer = 9
        Dim temp_num As Integer = 0
        Dim defaultPath As String = IO.Path.Combine({My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports"})


        ' On failure Excel is quit and the error rethrown; on success the workbook is left open
        ' and unsaved, and Excel is shown to the user.
        excel_app = CreateObject("Excel.Application")
        Try
        workbooks = excel_app.Workbooks.Open(defaultPath & "\Physical Count of Property Report.xltx")
        worksheets = workbooks.WorkSheets(1)

        Dim totalrows As Integer = DGSummary.RowCount()
        Dim dtNow As String = ""
        dtNow = String.Format("{0}", Date.Now.ToString("MMMM-yyyy"))

        Dim idx As Integer
        Dim cols, td As Integer
        Dim ci As String
        With worksheets
            ' Only the first matching row is used, which gives a label such as "Name (code)" from
            ' the type's first column.
            For Each r As DataRow In ProType.SearchPropertyType(cbSearch.Text).Rows
                cl = cbSearch.Text & " (" & r(0).ToString & ")"
                Exit For
            Next
            .cells(3, 1) = cl
            .cells(4, 1) = dtNow
            .cells(5, 3) = cbFund.Text

            ' Only the rows now bound to the grid are copied, so just the current page is
            ' exported.
            For idx = 1 To totalrows
                rows_num += 1
                temp_num += 1
                ' Grid column 0 goes to sheet column 8, and grid columns 1 to 5 go to sheet
                ' columns 2, 4, 10, 11 and 13.
                ci = DGSummary.Rows(idx - 1).Cells(0).Value
                .cells(rows_num, 8) = ci
                cols = DGSummary.Columns.Count() - 1
                ' With seven query columns this runs from 1 to 6, and column 6 falls into the
                ' empty branch, so it is not written.
                For ul = 1 To cols
                    td = 1 + td
                    If ul = 1 Then
                        Dim proNo As String = DGSummary.Rows(idx - 1).Cells(ul).Value.ToString()
                        .cells(rows_num, 2) = proNo
                    ElseIf ul = 2 Then
                        Dim article As String = DGSummary.Rows(idx - 1).Cells(ul).Value.ToString()
                        .cells(rows_num, 4) = article
                    ElseIf ul = 3 Then
                        Dim itemDesc As String = DGSummary.Rows(idx - 1).Cells(ul).Value.ToString()
                        .cells(rows_num, 10) = itemDesc
                    ElseIf ul = 4 Then
                        Dim UnitM As String = DGSummary.Rows(idx - 1).Cells(ul).Value.ToString()
                        .cells(rows_num, 11) = UnitM
                    ElseIf ul = 5 Then
                        Dim UnitV As String = DGSummary.Rows(idx - 1).Cells(ul).Value.ToString()
                        .cells(rows_num, 13) = UnitV
                    Else

                    End If
                Next

            Next

        End With

        Catch
            excel_app.Quit()
            Throw
        End Try
        excel_app.visible = True
    End Sub

    Private Sub frmRPCPPE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbSearch.Visible = True
        cbFund.Visible = True
        Dim col As New AutoCompleteStringCollection()
        ' Funds come from the first column of each row and type names from the second column.
        For Each r As DataRow In Properties.ListFundCluster().Rows
            cbFund.Items.Add(r(0).ToString)
        Next
        btnExport.Enabled = False

        For Each r As DataRow In ProType.DisplayPropertyType().Rows
            cbSearch.Items.Add(r(1).ToString)
        Next
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Nothing is searched until a fund cluster is chosen.
        If cbFund.Text = "" Then
            Exit Sub
        Else

        End If
        Dim serverconnstring As String = ModConn.ServerConnString()
        ' Unit value is amount divided by quantity, and only rows that are not deleted with an
        ' amount above 14999 are kept.
        Dim squery As String = "SELECT TT.property_no as 'Property No.', TT.ppe as 'Article', concat(TT.desc, ', ', TT.add_desc) as 'Description', 
                            TT.unit as 'Unit of Measure', TT.amount/ TT.qty as 'Unit Value', TT.qty as 'QTY as per Property Card', 
                            tbl_po_details.fund_cluster as 'Fund Cluster' FROM tbl_property TT left join (Select max(date) as MaxDate, property_no  
                            from tbl_transfer group by property_no) tblTransfer on TT.property_no = tblTransfer.property_no left join
                            tbl_po_details on TT.po_num = tbl_po_details.po_num where TT.pro_type = @proType 
                            and tbl_po_details.fund_cluster = @fund and TT.is_deleted = 0 and TT.amount > 14999"
        Dim connection As MySqlConnection
        connection = New MySqlConnection(serverconnstring)


        pagingAdapter = New MySqlDataAdapter(squery, connection)
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@proType", cbSearch.Text)
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@fund", cbFund.Text)
        pagingDS = New DataSet()
        scrollVal = 0


        connection.Open()
        Try
            ' Reads at most 15 rows from the current offset. The later page fetches call Fill with
            ' the connection closed, and the adapter then opens and closes it on its own.
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        Finally
            connection.Close()
        End Try
        ' Clearing the source first makes the grid rebind to the new dataset.
        DGSummary.DataSource = Nothing
        DGSummary.DataSource = pagingDS
        DGSummary.DataMember = "property_list"

        Button3.Enabled = False

        ' Fewer than 15 rows means every result fits on one page, so export is allowed and next is
        ' disabled.
        If DGSummary.RowCount < 0 Or DGSummary.RowCount < 15 Then
            btnExport.Enabled = True
            Button2.Enabled = False
        Else
            btnExport.Enabled = False
            Button2.Enabled = True
        End If
    End Sub

    Private Sub cbFund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbFund.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button3.Enabled = True
        ' A short page is the last one, so next is disabled without another fetch.
        If DGSummary.RowCount < 15 Then
            Button2.Enabled = False
        Else
            scrollVal = scrollVal + 15
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        End If


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button2.Enabled = True
        ' From offset 15 this goes to 0 and refetches the first page, then disables previous.
        ' Going below 0 resets the offset to 0 and skips the refetch.
        scrollVal = scrollVal - 15
        If scrollVal < 0 Then
            scrollVal = 0
            Button3.Enabled = False
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
            Button3.Enabled = scrollVal > 0
        End If

    End Sub

    Private Sub cbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSearch.SelectedIndexChanged

    End Sub
End Class
