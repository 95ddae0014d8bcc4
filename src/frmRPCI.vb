' Lists properties of a chosen type and fund cluster whose amount is under 15000, shows them in a
' grid 15 rows at a time, and copies the grid into an Excel template. btnSearch_Click builds
' pagingAdapter, pagingDS and scrollVal, and the paging buttons reuse them, so a search must run
' before Button2 or Button3 can work. Export is enabled only when a search returns fewer than 15
' rows. Export then writes the grid as currently bound.
Imports MySql.Data.MySqlClient
Public Class frmRPCI
    Dim pagingAdapter As MySqlDataAdapter
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Row offset passed to each Fill call; a new search resets it to 0 and the paging buttons move
    ''' it in steps of 5.
    ''' </summary>
    Dim scrollVal As Integer
    Dim Properties As New clsProperty
    Dim ProType As New clsPropertyType
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim i As Integer
        Dim k As Integer
        ' Incremented before each write, so the first grid row lands on sheet row 11.
        Dim rowIndex As Integer = 10
        Dim NoOfCols As Integer = 0
        Dim folderPath As String = IO.Path.Combine({My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports"})

        Dim objExcel, objWB, objSheet
        ' Late-bound COM automation, so Excel must be installed on the machine.
        objExcel = CreateObject("Excel.Application")
        Try
        ' If opening or filling fails, the Catch quits Excel and rethrows; only on success is the
        ' still-unsaved workbook shown at the end.
        objWB = objExcel.Workbooks.Open(folderPath + "\Physical Count of Inventory Report.xltx")
        objSheet = objWB.WorkSheets(1)

        Dim RowNum As Integer = DGSummary.RowCount

        Dim datenow As String = String.Format("{0}", DateTime.Now.ToString("MMMM-yyyy"))
        With objSheet
            ' Cells L2 and L3 hold the header: the month and year of export, then the selected
            ' fund cluster.
            .cells(2, 12) = "As of " & datenow
            .cells(3, 12) = cbFund.Text

            For i = 1 To RowNum
                rowIndex = rowIndex + 1
                NoOfCols = NoOfCols + 1
                Dim prop_no As String = DGSummary.Rows(i - 1).Cells(0).Value
                .cells(rowIndex, 8) = prop_no
                Dim NumOfCol2 As Integer = DGSummary.Columns.Count
                ' Grid column 0 goes to sheet column H; columns 1 to 5 go to B, D, J, K and M.
                ' With the search query, column 4 (Unit Value) lands in K, column 5 (QTY) in M,
                ' and column 6 (Fund Cluster) falls to the empty Else.
                For k = 1 To NumOfCol2 - 1
                    Dim counter As Integer
                    counter = (counter + 1)
                    If k = 1 Then
                        Dim artcl As String = DGSummary.Rows(i - 1).Cells(k).Value.ToString()
                        .cells(rowIndex, 2) = artcl

                    ElseIf k = 2 Then
                        Dim desc As String = DGSummary.Rows(i - 1).Cells(k).Value.ToString()
                        .cells(rowIndex, 4) = desc
                    ElseIf k = 3 Then
                        Dim uom As String = DGSummary.Rows(i - 1).Cells(k).Value.ToString()
                        .cells(rowIndex, 10) = uom
                    ElseIf k = 4 Then
                        Dim qty As String = DGSummary.Rows(i - 1).Cells(k).Value.ToString()
                        .cells(rowIndex, 11) = qty
                    ElseIf k = 5 Then
                        Dim uv As String = DGSummary.Rows(i - 1).Cells(k).Value.ToString()
                        .cells(rowIndex, 13) = uv
                    Else
                    End If
                Next
            Next
        End With

        Catch
            objExcel.Quit()
            Throw
        End Try
        objExcel.Visible = True
    End Sub

    Private Sub frmRPCPPE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbSearch.Visible = True
        cbFund.Visible = True
        Dim acsc As New AutoCompleteStringCollection
        ' Fund names come from column 0 and property types from column 1 of their tables.
        For Each Drow As DataRow In Properties.ListFundCluster.Rows
            cbFund.Items.Add(Drow.Item(0).ToString())
        Next
        btnExport.Enabled = False

        For Each drow2 As DataRow In ProType.DisplayPropertyType.Rows
            cbSearch.Items.Add(drow2.Item(1).ToString())
        Next


    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Only the fund is required; an empty type is still sent as the @proType value.
        If cbFund.Text = "" Then
            Exit Sub
        End If

        Dim connection As String
        connection = ModConn.ServerConnString

        Dim sql1 As String
        ' Unit value is amount divided by qty. The transfer subquery joins each property's latest
        ' transfer date but selects none of its columns.
        sql1 = "SELECT TT.property_no as 'Property No.', TT.ppe as 'Article', concat(TT.desc, ', ', TT.add_desc) as 'Description', 
                            TT.unit as 'Unit of Measure', TT.amount/ TT.qty as 'Unit Value', TT.qty as 'QTY as per Property Card', 
                            tbl_po_details.fund_cluster as 'Fund Cluster' FROM tbl_property TT left join (Select max(date) as MaxDate, property_no  
                            from tbl_transfer group by property_no) tblTransfer on TT.property_no = tblTransfer.property_no left join
                            tbl_po_details on TT.po_num = tbl_po_details.po_num where TT.pro_type = @proType 
                            and tbl_po_details.fund_cluster = @fundCluster and TT.is_deleted = 0 and TT.amount < 15000"

        Dim con As New MySqlConnection(connection)
        pagingAdapter = New MySqlDataAdapter(sql1, con)
        ' Both combo texts are bound as parameters, not concatenated into the SQL.
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@proType", cbSearch.Text)
        pagingAdapter.SelectCommand.Parameters.AddWithValue("@fundCluster", cbFund.Text)
        pagingDS = New DataSet

        scrollVal = 0
        con.Open()
        ' Loads at most 15 rows starting at offset scrollVal, which a new search resets to 0.
        Try
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        Finally
            con.Close()
        End Try
        ' Clearing DataSource first makes the grid rebind to the new DataSet.
        DGSummary.DataSource = Nothing
        DGSummary.DataSource = pagingDS
        DGSummary.DataMember = "property_list"
        Button3.Enabled = False

        ' A page with fewer than 15 rows holds the whole result, e.g. 12 rows, so export is
        ' allowed and Next is disabled.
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

    ''' <summary>
    ''' Advances the offset by 5, not 15: from 0 to 5 the grid shows rows 5 to 19, so 10 rows carry
    ''' over from the previous page.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button3.Enabled = True
        ' A short current page means the end is reached, so the offset stays put.
        If DGSummary.RowCount < 15 Then
            Button2.Enabled = False
        Else
            scrollVal = scrollVal + 5
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button2.Enabled = True
        ' Steps back 5 and clamps at 0, e.g. from 5 to 0, which disables Back and reloads the
        ' first page.
        scrollVal = scrollVal - 5
        If scrollVal <= 0 Then
            scrollVal = 0
            Button3.Enabled = False
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        Else
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        End If
    End Sub

    Private Sub cbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSearch.SelectedIndexChanged

    End Sub
End Class
