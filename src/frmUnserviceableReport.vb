' Shows released property records in a grid fifteen rows at a time and exports the shown page to a
' spreadsheet template. The form's title text picks one of two modes. In the physical-count mode
' the grid starts empty and is filtered by a fund cluster or a unit-price band, chosen in two
' linked combo boxes. In the other mode all records load at once and free search text filters
' them. Each query handler builds a new adapter and DataSet in the shared fields and resets the
' row offset, and the previous and next buttons refill that same adapter at a shifted offset, so
' paging follows the most recent query.
Imports MySql.Data.MySqlClient

Public Class frmUnserviceableReport
    ''' <summary>
    ''' Adapter of the most recent query; the paging buttons reuse it, keeping its command text and
    ''' bound parameters.
    ''' </summary>
    Dim pagingAdapter As MySqlDataAdapter
    ''' <summary>
    ''' Holds the current page in table property_list, which the grid binds to through DataMember.
    ''' </summary>
    Dim pagingDS As DataSet
    ''' <summary>
    ''' Zero-based offset of the first row of the shown page; it moves in steps of 15 and is reset
    ''' to 0 by each new query.
    ''' </summary>
    Dim scrollVal As Integer
    ''' <summary>
    ''' Supplies the fund-cluster list used for the search autocomplete at load.
    ''' </summary>
    Private Properties As New clsProperty
    Private ProType As New clsPropertyType
    Private Sub frmUnserviceableReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Unbind and clear first; in physical-count mode the grid stays empty until a group is
        ' picked.
        DGSummary.DataSource = Nothing
        DGSummary.Rows.Clear()
        cbClass.Items.Clear()
        ' The form's title decides the mode, so the caller must set Text before the form loads;
        ' any other title gives the all-records search mode.
        If Text = "Report on the Physical Count of Property, Plant and Equipment" Then
            txtSearch.Visible = False
            Label1.Visible = True
            cbClass.Visible = True
            Dim autoCFundCluster As AutoCompleteStringCollection = New AutoCompleteStringCollection()
            For Each dr As DataRow In Properties.ListFundCluster.Rows
                autoCFundCluster.Add(dr(0).ToString)
            Next
            ' These two entries are matched by exact text in cbClass_SelectedIndexChanged,
            ' btnSearch_Click and CBGroup_SelectedIndexChanged, so renaming one here needs the
            ' same change there.
            cbClass.Items.Add("Fund Cluster")
            cbClass.Items.Add("Unit Price")

            ' btnExport_Click also returns early for this title, so export does nothing in this
            ' mode.
            btnExport.Enabled = False


            For Each dr As DataRow In ProType.DisplayPropertyType.Rows

            Next

            txtSearch.AutoCompleteCustomSource = autoCFundCluster
            txtSearch.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            txtSearch.AutoCompleteSource = AutoCompleteSource.CustomSource

            ' Both paging buttons start disabled; CBGroup_SelectedIndexChanged or btnSearch_Click
            ' enables next once a full page is loaded.
            Button3.Enabled = False
            Button2.Enabled = False
        Else
            txtSearch.Visible = True
            Label1.Visible = True
            cbClass.Visible = True
            cbClass.Items.Add("Fund Cluster")
            cbClass.Items.Add("Unit Price")

            Dim connString = ModConn.ServerConnString()

            ' Each released record links to its properties through tbl_rlsddp_details; the left
            ' join keeps detail rows without a matching property, whose property columns then come
            ' back NULL. Unit cost is computed in SQL as amount divided by qty, e.g. 45000 / 3 =
            ' 15000.
            Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no"
            Dim conn As New MySqlConnection(connString)

            pagingAdapter = New MySqlDataAdapter(Query, conn)
            pagingDS = New DataSet
            conn.Open()
            ' Fill skips scrollVal rows of the result and adds at most 15 to table property_list,
            ' which is how every page of this form is fetched.
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
            conn.Close()
            ' Binding through DataMember lets the paging buttons refill pagingDS in place while
            ' the grid follows without rebinding.
            DGSummary.DataSource = pagingDS
            DGSummary.DataMember = "property_list"
            Button3.Enabled = False
            ' A page shorter than 15 rows is the last one, so next is disabled; leaving here also
            ' skips the column autosize below.
            If DGSummary.RowCount < 15 Then
                Button2.Enabled = False
                Exit Sub
            End If
        End If

        ' Reached in physical-count mode and when the first page came back full.
        DGSummary.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button2.Enabled = True

        ' Step back one page; e.g. offset 15 becomes 0, which clamps and disables previous because
        ' the first page is now shown.
        scrollVal -= 15
        If scrollVal <= 0 Then
            scrollVal = 0
            Button3.Enabled = False
        End If
        pagingDS.Clear()
        ' No connection is opened here: the adapter's Fill opens its closed connection itself and
        ' closes it afterwards. The Clear before it leaves only the new page in the DataSet.
        pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button3.Enabled = True

        ' The current page decides: fewer than 15 rows means nothing follows. When the total is an
        ' exact multiple of 15, the advance can show an empty page, and the next click then
        ' disables this button.
        If DGSummary.RowCount < 15 Then
            Button2.Enabled = False
        Else
            ' E.g. offset 15 becomes 30, fetching rows 31 to 45 of the result.
            scrollVal += 15
            pagingDS.Clear()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
        End If

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Every new search starts from the first page.
        scrollVal = 0
        If Text = "Report on the Physical Count of Property, Plant and Equipment" Then
            ' In physical-count mode nothing runs until a group is chosen in CBGroup.
            If CBGroup.Text = "" Then
                Exit Sub
            ElseIf cbClass.Text = "Fund Cluster" Then
                ' Unbind from the old table before the new DataSet is attached.
                DGSummary.DataMember = ""
                Dim connString = ModConn.ServerConnString()

                ' Search text is wrapped in % wildcards and matched against property number, ppe,
                ' description and additional description; an empty box gives %%, which leaves only
                ' the cluster filter. The parentheses keep the cluster condition applied to every
                ' OR branch.
                Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where (tbl_property.property_no LIKE @search or
                                tbl_property.ppe Like @search or tbl_property.desc Like @search or tbl_property.add_desc 
                                Like @search) and tbl_property.fund_cluster = @cluster"
                Dim conn As New MySqlConnection(connString)


                pagingAdapter = New MySqlDataAdapter(Query, conn)
                pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & txtSearch.Text & "%")
                pagingAdapter.SelectCommand.Parameters.AddWithValue("@cluster", CBGroup.Text)
                pagingDS = New DataSet
                conn.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
                conn.Close()
                DGSummary.DataSource = pagingDS
                DGSummary.DataMember = "property_list"
                Button3.Enabled = False
                ' Previous stays off on the first page; next is on only when a full page came
                ' back.
                If DGSummary.RowCount < 15 Then
                    Button2.Enabled = False
                Else
                    Button2.Enabled = True
                End If
            ElseIf CBGroup.Text = "Below 15000 Pesos" Then
                DGSummary.DataMember = ""
                Dim connString = ModConn.ServerConnString()

                ' Same search as above, but restricted to unit cost under 15000 instead of a
                ' cluster; the threshold is literal, so only @search is bound.
                Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where (tbl_property.property_no LIKE @search or
                                tbl_property.ppe Like @search or tbl_property.desc Like @search or tbl_property.add_desc 
                                Like @search) and tbl_property.amount/tbl_property.qty < 15000"
                Dim conn As New MySqlConnection(connString)


                pagingAdapter = New MySqlDataAdapter(Query, conn)
                pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & txtSearch.Text & "%")
                pagingDS = New DataSet
                conn.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
                conn.Close()
                DGSummary.DataSource = pagingDS
                DGSummary.DataMember = "property_list"
                Button3.Enabled = False
                If DGSummary.RowCount < 15 Then
                    Button2.Enabled = False
                Else
                    Button2.Enabled = True
                End If
            Else
                ' Any other group text, normally 15000 Pesos and Above, selects unit cost of 15000
                ' or more, so a unit cost of exactly 15000 lands here.
                DGSummary.DataMember = ""
                Dim connString = ModConn.ServerConnString()
                Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where (tbl_property.property_no LIKE @search or
                                tbl_property.ppe Like @search or tbl_property.desc Like @search or tbl_property.add_desc 
                                Like @search) and tbl_property.amount/tbl_property.qty >= 15000"
                Dim conn As New MySqlConnection(connString)


                pagingAdapter = New MySqlDataAdapter(Query, conn)
                pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & txtSearch.Text & "%")
                pagingDS = New DataSet
                conn.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
                conn.Close()
                DGSummary.DataSource = pagingDS
                DGSummary.DataMember = "property_list"
                Button3.Enabled = False
                If DGSummary.RowCount < 15 Then
                    Button2.Enabled = False
                Else
                    Button2.Enabled = True
                End If
            End If
        Else
            Dim connString = ModConn.ServerConnString()

            ' Outside physical-count mode the records are joined straight on
            ' tbl_property.rlsddp_no rather than through the details table, and only the search
            ' text filters them.
            Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty as 'Unit Cost', tbl_property.amount as 'Total Cost', circumtances as 'Remarks' from tbl_rlsddp left join tbl_property on tbl_rlsddp.rlsddp_no = tbl_property.rlsddp_no WHERE tbl_property.property_no LIKE @search or tbl_property.ppe Like @search or tbl_property.desc Like @search or tbl_property.add_desc Like @search"
            Dim conn As New MySqlConnection(connString)


            pagingAdapter = New MySqlDataAdapter(Query, conn)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@search", "%" & txtSearch.Text & "%")
            pagingDS = New DataSet
            conn.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
            conn.Close()
            ' Setting DataSource to Nothing first drops the old binding before the new DataSet is
            ' attached.
            DGSummary.DataSource = Nothing
            DGSummary.DataSource = pagingDS
            DGSummary.DataMember = "property_list"
            Button3.Enabled = False
            If DGSummary.RowCount < 15 Then
                Button2.Enabled = False
            Else
                Button2.Enabled = True
                DGSummary.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            End If
        End If
    End Sub


    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Only the all-records mode fills the template.
        If Text = "Report on the Physical Count of Property, Plant and Equipment" Then
            Exit Sub
        End If


        ' Last header row of the template; the loop increments before writing, so data starts on
        ' row 11.
        Dim headerRow = 10


        ' The template IIRUP.xlsx must already exist in the reports folder under My Documents; if
        ' Workbooks.Open fails, the Catch below quits Excel.
        Dim FilePath As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/NPC-SupplySystemReports")
        ' Late-bound COM automation, so Excel must be installed, and calls on exApp, its workbooks
        ' and sheets resolve at run time.
        Dim exApp As Object = CreateObject("Excel.Application")
        Try
        Dim exBook As Object = exApp.Workbooks.Open(FilePath & "\IIRUP.xlsx")
        Dim exSheet As Object = exBook.WorkSheets(1)

        ' Only the rows on the grid's current page, at most 15, are exported.
        Dim rowsCount = DGSummary.RowCount
        Dim dtToday As String

        dtToday = String.Format("{0}", DateTime.Now.ToString("MM-dd-yyyy"))

        With exSheet
            ' Row and column positions follow the template's layout.
            .cells(3, 12) = dtToday
            .cells(5, 3) = "NORTHFIELD POLYTECHNIC COLLEGE"


            Dim rowCounter As Integer
            Dim cellCounter As Integer
            Dim PTRowCounter As Integer

            For rowCounter = 1 To rowsCount
                headerRow += 1
                ' Grid column 0 (Date Acquired) goes to sheet column 1, with database nulls
                ' written as empty text.
                Dim particulars As String = If(IsDBNull(DGSummary.Rows(rowCounter - 1).Cells(0).Value), "", DGSummary.Rows(rowCounter - 1).Cells(0).Value)
                .cells(headerRow, 1) = particulars

                ' Columns from 1 on are mapped to template columns. Particulars (1) falls to the
                ' Else and goes to column 2, Property No. (2) to 6, QTY (3) to 8, Unit Cost (4) to
                ' 9, Total Cost (5) to 10 and Remarks (6) to 14.
                For cellCounter = 1 To DGSummary.Columns.Count - 1
                    PTRowCounter = 1 + PTRowCounter
                    If cellCounter = 2 Then
                        Dim ptype = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, 6) = ptype
                    ElseIf cellCounter = 3 Then
                        Dim ptype = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, 8) = ptype
                    ElseIf cellCounter = 4 Then
                        Dim ptype = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, 9) = ptype
                    ElseIf cellCounter = 5 Then
                        Dim ptype = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, 10) = ptype
                    ElseIf cellCounter = 6 Then
                        Dim ptype = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, 14) = ptype
                    Else
                        Dim cells = DGSummary.Rows(rowCounter - 1).Cells(cellCounter).Value.ToString
                        .cells(headerRow, cellCounter + 1) = cells
                    End If
                Next

            Next

        End With
        Catch
            ' On any failure the Excel process is shut down before the exception is rethrown to
            ' the caller.
            exApp.Quit()
            Throw
        End Try
        ' Shows the filled workbook without saving it, leaving the save to the user.
        exApp.Visible = True
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so no control event calls it.
    ''' </summary>
    Private Sub cbSearch_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub cbClass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbClass.SelectedIndexChanged
        If cbClass.Text = "Fund Cluster" Then
            ' Lists each fund cluster once, taken from properties whose RLSDDP_no is not empty.
            Dim DTFundCluster As DataTable = ModConn.LocalConnect("Select distinct tbl_property.fund_cluster from tbl_property where tbl_property.RLSDDP_no <> ''")
            CBGroup.Items.Clear()
            For Each dr As DataRow In DTFundCluster.Rows
                Dim FC As String = dr(0).ToString
                CBGroup.Items.Add(FC)
            Next
        Else
            ' Any other class gets the two fixed unit-price bands; their text must match the
            ' comparisons in btnSearch_Click and CBGroup_SelectedIndexChanged exactly.
            CBGroup.Items.Clear()
            CBGroup.Items.Add("Below 15000 Pesos")
            CBGroup.Items.Add("15000 Pesos and Above")
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen group straight away, without the search text, from the first page.
    ''' </summary>
    Private Sub CBGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBGroup.SelectedIndexChanged
        ' The new group starts at row 0.
        scrollVal = 0
        If cbClass.Text = "Fund Cluster" Then
            DGSummary.DataSource = Nothing
            Dim connString = ModConn.ServerConnString()

            ' Only the cluster filters here; the search box is not used.
            Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where tbl_property.fund_cluster = @cluster"
            Dim conn As New MySqlConnection(connString)


            pagingAdapter = New MySqlDataAdapter(Query, conn)
            pagingAdapter.SelectCommand.Parameters.AddWithValue("@cluster", CBGroup.Text)
            pagingDS = New DataSet
            conn.Open()
            pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
            conn.Close()
            DGSummary.DataSource = pagingDS
            DGSummary.DataMember = "property_list"
            Button3.Enabled = False
            If DGSummary.RowCount < 15 Then
                Button2.Enabled = False
            Else
                Button2.Enabled = True
            End If
        Else
            ' The band is chosen by exact text; e.g. amount 45000 with qty 3 gives unit cost
            ' 15000, which is not below 15000 and so appears under the other band.
            If CBGroup.Text = "Below 15000 Pesos" Then
                DGSummary.DataSource = Nothing
                Dim connString = ModConn.ServerConnString()

                Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where tbl_property.amount/tbl_property.qty < 15000"
                Dim conn As New MySqlConnection(connString)


                ' No parameters are added, since the threshold is written into the SQL.
                pagingAdapter = New MySqlDataAdapter(Query, conn)
                pagingDS = New DataSet
                conn.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
                conn.Close()
                DGSummary.DataSource = pagingDS
                DGSummary.DataMember = "property_list"
                Button3.Enabled = False
                If DGSummary.RowCount < 15 Then
                    Button2.Enabled = False
                Else
                    Button2.Enabled = True
                End If
            Else
                DGSummary.DataSource = Nothing
                Dim connString = ModConn.ServerConnString()
                Dim Query = "Select tbl_property.date_acq as 'Date Acquired', concat(tbl_property.ppe,', ',tbl_property.desc, ', ', tbl_property.add_desc) 
                                as 'Particulars/ Articles', tbl_property.property_no as 'Property No.', tbl_property.qty as 'QTY', tbl_property.amount/tbl_property.qty 
                                as 'Unit Cost', tbl_property.amount as 'Total Cost', tbl_rlsddp.circumtances as 'Remarks' from tbl_rlsddp join tbl_rlsddp_details on tbl_rlsddp_details.rlsddp_no = tbl_rlsddp.rlsddp_no
                                left join tbl_property on tbl_rlsddp_details.property_no = tbl_property.property_no where tbl_property.amount/tbl_property.qty >= 15000"
                Dim conn As New MySqlConnection(connString)


                pagingAdapter = New MySqlDataAdapter(Query, conn)
                pagingDS = New DataSet
                conn.Open()
                pagingAdapter.Fill(pagingDS, scrollVal, 15, "property_list")
                conn.Close()
                DGSummary.DataSource = pagingDS
                DGSummary.DataMember = "property_list"
                Button3.Enabled = False
                If DGSummary.RowCount < 15 Then
                    Button2.Enabled = False
                Else
                    Button2.Enabled = True
                End If
            End If
        End If

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Left empty, so typing never queries; results change only through btnSearch or CBGroup.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged

    End Sub

End Class
