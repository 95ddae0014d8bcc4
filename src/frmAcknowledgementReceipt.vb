' Builds and edits acknowledgement receipts for property handed back by an officer, using the form
' caption to choose between edit mode and new-record mode. In edit mode, Load reads the items
' already stored under the AR number in lblARNo. In new-record mode, Load fills the officer and
' office lists and proposes the next AR number. Picking an officer loads the properties that
' officer still holds into the grid's combo columns, and clicking a property number or description
' fills the rest of that row. Save passes the header and rows to clsPro, and Export writes two
' copies of the receipt into an Excel template. Every handler uses the same grid layout: 0 remove
' marker, 1 property number, 2 description, 3 quantity, 4 unit, 5 fund cluster, 6 amount, 7
' status.
Imports System.IO
Public Class frmAcknowledgementReceipt
    ''' <summary>
    ''' Shared instance whose methods the edit, save and cell-lookup paths call.
    ''' </summary>
    Private clsPro As New clsProperty
    ''' <summary>
    ''' Counter part of the highest stored AR number, read in Load. currentno plays the same role in
    ''' DateReturned_ValueChanged.
    ''' </summary>
    Private lastno As String
    Private currentno As String

    ''' <summary>
    ''' Doubles backslashes and single quotes so a value can sit inside a single-quoted SQL literal.
    ''' For example, O'Neil becomes O''Neil. Nothing becomes an empty string, so callers can pass
    ''' unchecked cell values.
    ''' </summary>
    Private Function EscapeSql(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' The caller sets the caption to "Edit AR Details" before showing the form, and that exact
    ''' text selects edit mode here, in btnSave_Click and in dgList_CellMouseClick.
    ''' </summary>
    Private Sub frmAcknowledgementReceipt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x As Integer

        ' Officer and office are locked in edit mode because the receipt's giver is already stored
        ' and the item list below depends on it.
        If Me.Text = "Edit AR Details" Then
            CBOfficer.Enabled = False
            CBOffice.Enabled = False

            dgList.Rows.Clear()

            ' Returns one row per non-deleted item on this AR. Column 1 is built as "ppe, desc,
            ' add_desc", the same text format used by the description combo, and status 0 or 1 is
            ' mapped to Pending or Returned.
            Dim query As String = "Select tbl_aritems.pro_no, concat(tbl_property.ppe,', ', tbl_property.desc,', ', tbl_property.add_desc), tbl_property.qty, 
                                        tbl_property.unit, tbl_property.fund_cluster, tbl_property.amount, case tbl_aritems.status when 0 
                                        then 'Pending' when 1 then 'Returned' end as 'Status' from tbl_aritems left join tbl_property on 
                                        tbl_property.property_no = tbl_aritems.pro_no where tbl_aritems.ar_no = '" & EscapeSql(lblARNo.Text.Trim) & "' and tbl_aritems.is_deleted = 0"
            Dim proTable As DataTable = LocalConnect(query)
            For Each proRw As DataRow In proTable.Rows
                x += 1

                Dim property_no As String = proRw.Item(0).ToString
                Dim qty As String = proRw.Item(2).ToString
                Dim unit As String = proRw.Item(3).ToString
                Dim desc As String = proRw.Item(1).ToString
                Dim amount As String = proRw.Item(5).ToString
                Dim fund_cluster As String = proRw.Item(4).ToString
                Dim status As String = proRw.Item(6).ToString

                ' A combo-box cell's value must be among its column's items or the grid raises a
                ' data error, so each loaded value is added once to the column list.
                If clmPropertyNo.Items.Contains(property_no) = True Then
                Else
                    clmPropertyNo.Items.Add(property_no)
                End If

                If clmDesc.Items.Contains(desc) = True Then
                Else
                    clmDesc.Items.Add(desc)
                End If

                ' Only pending items get the "Remove" marker in column 0. Returned items get an
                ' empty string, which dgList_CellMouseClick checks to refuse removing them.
                If status = "Pending" Then
                    dgList.Rows.Add("Remove", property_no, desc, qty, unit, fund_cluster, amount, status)
                Else
                    dgList.Rows.Add("", property_no, desc, qty, unit, fund_cluster, amount, status)
                End If
            Next
        Else
            CBOfficer.Enabled = True
            CBOffice.Enabled = True
            'populate combobox
            Dim query As String

            Dim query2 As String = "Select distinct req_officer from tbl_po_details"
            Dim query3 As String = "Select distinct req_office from tbl_po_details"

            Dim offTable2 As DataTable = LocalConnect(query2)
            Dim offTable3 As DataTable = LocalConnect(query3)

            ' For each property, joins on its latest transfer date and keeps the distinct
            ' from_officer names of those latest transfers. Only column 0, the name, is read
            ' below.
            query = "Select distinct TT.from_officer as 'Employee''s Name', office from tbl_transfer TT 
                                                   inner JOIN (Select property_no, max(date) as MaxDate from tbl_transfer 
                                                   group by property_no) GroupedTT on TT.property_no = GroupedTT.property_no 
                                                   and TT.date = GroupedTT.MaxDate"
            Dim offTable As DataTable = LocalConnect(query)

            '--- employee's name ---
            For Each offRw As DataRow In offTable.Rows
                Dim officers As String = offRw.Item(0).ToString

                CBOfficer.Items.Add(officers)
                CBFrom.Items.Add(officers)
            Next

            '--- office ---
            For Each offRw As DataRow In offTable3.Rows
                Dim office As String = offRw.Item(0).ToString

                CBOffice.Items.Add(office)
            Next

            ' The max aggregate always returns one row. On an empty table its value is DBNull,
            ' ToString gives "", and Val gives 0, so the first receipt gets counter 1.
            Dim GetARNo As DataTable = LocalConnect("select max(ar_no) from tbl_ardetails")

            For Each getARRw As DataRow In GetARNo.Rows
                If GetARNo.Rows.Count = 0 Then
                    lastno = 0
                Else
                    ' AR numbers look like "yyyy-MM-n". The first eight characters are the month
                    ' prefix and its dash, so Mid from position 9 returns the counter. For
                    ' example, a stored "…-12" yields "12", and the next number ends in "-13".
                    lastno = Mid(getARRw.Item(0).ToString, 9)
                End If
            Next

            ' The month prefix comes from the chosen return date, while the counter continues from
            ' the highest stored number and does not restart per month.
            Dim AR_number As String = DateReturned.Value.ToString("yyyy-MM")
            Dim new_counter As Integer = Val(lastno) + 1
            Dim NewARNo As String = AR_number & "-" & new_counter.ToString

            lblARNo.Text = NewARNo

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the officer into CBFrom, then replaces the grid's choice lists with the properties
    ''' this officer can still return.
    ''' </summary>
    Private Sub CBOfficer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBOfficer.SelectedIndexChanged
        CBFrom.Text = CBOfficer.Text.Trim

        Dim query As String

        ' Keeps transfers from this officer that have no receiving officer, whose property has no
        ' RLSDDP number and is not deleted, and that are not already on a pending AR item. Column
        ' 6 is the unit price, computed as amount divided by quantity.
        query = "Select tbl_property.fund_cluster as 'Fund Cluster', tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , 
                                        concat(tbl_property.ppe,', ', tbl_property.desc) as 'Description', tbl_transfer.property_no as 'Property Number', 
                                        tbl_transfer.par_no as 'PAR Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.add_desc as 'Serial Number', tbl_property.life_span as 'Est. Useful Life', 
                                        tbl_transfer.office as 'Office', tbl_transfer.remarks as 'Remarks' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.from_officer = '" & EscapeSql(CBOfficer.Text.Trim) & "' and 
                                        tbl_property.RLSDDP_no is null and tbl_transfer.to_officer is null and tbl_property.is_deleted = 0
                                        and not exists (Select tbl_aritems.pro_no from tbl_aritems where tbl_transfer.property_no = tbl_aritems.pro_no and 
                                        tbl_aritems.is_deleted = 0 and tbl_aritems.status = 0)"

        ' The grid is cleared before the column item lists are cleared, because rows holding
        ' values missing from a new list would raise data errors.
        Dim table As DataTable = LocalConnect(query)
        dgList.Rows.Clear()
        clmPropertyNo.Items.Clear()
        clmDesc.Items.Clear()

        For Each dRow As DataRow In table.Rows
            Dim prop_no As String = dRow.Item(4).ToString
            ' Description is joined with the serial number (column 7) so the text equals the "ppe,
            ' desc, add_desc" concat that the column-2 lookup in dgList_CellMouseClick matches
            ' against.
            Dim ppedesc As String = dRow.Item(3).ToString & ", " & dRow.Item(7).ToString

            clmPropertyNo.Items.Add(prop_no)
            clmDesc.Items.Add(ppedesc)
        Next
    End Sub

    Private Sub dgList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellContentClick
    End Sub

    ''' <summary>
    ''' After a description is typed or chosen in column 2, rejects duplicates and fills the row's
    ''' other cells from clsPro.DisplayItemProperty.
    ''' </summary>
    Private Sub dgList_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellEndEdit
        Dim currentCell As String = dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

        If e.ColumnIndex = 2 Then
            ' Rows.Count - 2 is the last real row, which leaves out the new-row placeholder at the
            ' bottom.
            Dim count As Integer = dgList.Rows.Count() - 2
            'Remove duplicate
            For duprow As Integer = 0 To count
                If currentCell = Convert.ToString(dgList.Rows(duprow).Cells(e.ColumnIndex).Value) And e.RowIndex <> duprow Then
                    MsgBox("Item already selected. Please selected other PPE in the list if available.", MsgBoxStyle.Information, "Duplicate Entry")
                    dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
                    Exit Sub
                End If
            Next

            ' Both branches fill the row the same way. Only this branch also computes a total,
            ' written if the grid has a clmTotal column.
            If dgList.RowCount > 2 Then
                Dim price As String = Nothing
                ' Results are read by position. Columns 0 and 1 form the description, 2 is the
                ' unit, 5 is the quantity and 6 is the price, and the loop leaves the row showing
                ' the last result.
                For Each itemRw As DataRow In clsPro.DisplayItemProperty(currentCell, "", "").Rows
                    Dim property_ppedesc As String = itemRw.Item(0).ToString & ", " & itemRw.Item(1).ToString
                    Dim unit As String = itemRw.Item(2).ToString
                    price = itemRw.Item(6).ToString
                    Dim qty As Integer = Val(itemRw.Item(5).ToString)
                    Dim property_no As String = itemRw.Item(4).ToString
                    Dim ItemFund As String = itemRw.Item(6).ToString
                    Dim desc As String = itemRw.Item(3).ToString

                    ' The description value is added to this cell's own item list first, so
                    ' setting the value cannot fall outside its choices.
                    Dim sert As DataGridViewComboBoxCell = dgList.Rows(e.RowIndex).Cells("clmDesc")
                    If sert.Items.Contains(property_ppedesc) = False Then
                        sert.Items.Add(property_ppedesc)
                    End If
                    sert.Value = property_ppedesc

                    dgList.Rows(e.RowIndex).Cells("clmDesc").Value = property_ppedesc
                    dgList.Rows(e.RowIndex).Cells("clmUnit").Value = unit
                    dgList.Rows(e.RowIndex).Cells("clmQTY").Value = qty.ToString
                    dgList.Rows(e.RowIndex).Cells("clmAmount").Value = price
                    dgList.Rows(e.RowIndex).Cells("clmFund").Value = desc
                    dgList.Rows(e.RowIndex).Cells(0).Value = "Remove"
                    Dim currentCell2 As String = dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                Next

                ' Val returns a Double and the product is rounded into an Integer. For example,
                ' quantity 3 at price 10.25 gives 30.75, stored as 31. A zero quantity leaves
                ' total at 0.
                Dim total As Integer

                If Val(dgList.Rows(e.RowIndex).Cells("clmQTY").Value) = 0 Then
                Else
                    total = Val(dgList.Rows(e.RowIndex).Cells("clmQTY").Value) * Val(price)
                End If
                If dgList.Columns.Contains("clmTotal") Then
                    dgList.Rows(e.RowIndex).Cells("clmTotal").Value = total.ToString
                End If
            Else
                ' Same fill as above, except the price is not kept for a total.
                For Each itemRw As DataRow In clsPro.DisplayItemProperty(currentCell, "", "").Rows
                    Dim property_ppedesc As String = itemRw.Item(0).ToString & ", " & itemRw.Item(1).ToString
                    Dim unit As String = itemRw.Item(2).ToString
                    Dim price As String = itemRw.Item(6).ToString
                    Dim qty As Integer = Val(itemRw.Item(5).ToString)
                    Dim property_no As String = itemRw.Item(4).ToString
                    Dim desc As String = itemRw.Item(3).ToString
                    Dim ItemFund As String = itemRw.Item(7).ToString

                    Dim sert As DataGridViewComboBoxCell = dgList.Rows(e.RowIndex).Cells("clmDesc")
                    If sert.Items.Contains(property_ppedesc) = False Then
                        sert.Items.Add(property_ppedesc)
                    End If
                    sert.Value = property_ppedesc

                    dgList.Rows(e.RowIndex).Cells("clmDesc").Value = property_ppedesc
                    dgList.Rows(e.RowIndex).Cells("clmUnit").Value = unit
                    dgList.Rows(e.RowIndex).Cells("clmQTY").Value = qty.ToString
                    dgList.Rows(e.RowIndex).Cells("clmAmount").Value = price
                    dgList.Rows(e.RowIndex).Cells("clmFund").Value = desc
                    dgList.Rows(e.RowIndex).Cells(0).Value = "Remove"
                    Dim currentCell2 As String = dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-proposes the AR number when the return date changes, so the month prefix follows the
    ''' picked date. The change is skipped while CBFrom is disabled.
    ''' </summary>
    Private Sub DateReturned_ValueChanged(sender As Object, e As EventArgs) Handles DateReturned.ValueChanged
        If CBFrom.Enabled = False Then
        Else
            Dim GetARNo As DataTable = LocalConnect("select max(ar_no) from tbl_ardetails")

            For Each getARRw As DataRow In GetARNo.Rows
                If GetARNo.Rows.Count = 0 Then
                    currentno = 0
                Else
                    currentno = Mid(getARRw.Item(0).ToString, 9)
                End If
            Next

            ' Same derivation as in Load: the picked date's year and month, a dash, then the
            ' stored counter plus one.
            Dim AR_number As String = DateReturned.Value.ToString("yyyy-MM")
            Dim new_counter As Integer = Val(currentno) + 1
            Dim NewARNo As String = AR_number & "-" & new_counter.ToString

            lblARNo.Text = NewARNo
        End If
    End Sub

    Private Sub DateReturned_TextChanged(sender As Object, e As EventArgs) Handles DateReturned.TextChanged

    End Sub

    Private Sub DateReturned_Leave(sender As Object, e As EventArgs) Handles DateReturned.Leave

    End Sub

    ''' <summary>
    ''' Saves the header and then one item per grid row that has a property number. Afterwards the
    ''' form is reset for the next receipt.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim acknowledgement_receipt_no As String = lblARNo.Text
        Dim given_by As String = CBOfficer.Text.Trim
        Dim given_office As String = CBOffice.Text.Trim
        Dim date_of_return As String = DateReturned.Value.ToString("yyy-MM-dd")
        Dim reasonReturn As String = txtReason.Text.Trim
        Dim username As String = frmMain.lblUsername.Text

        ' The edit path has no Try block, so a failure in the clsPro calls propagates out of the
        ' handler. The new-record path below shows the message instead.
        If Me.Text = "Edit AR Details" Then
            clsPro.EditARDetails(acknowledgement_receipt_no, reasonReturn, date_of_return, username)
            ' DeleteARItems is called before the rows are re-saved, so items removed from the grid
            ' are not re-sent and each remaining row is sent once.
            clsPro.DeleteARItems(acknowledgement_receipt_no)

            For row As Integer = 0 To dgList.RowCount - 1
                Dim property_no As String = dgList.Rows(row).Cells(1).Value
                Dim status As String = dgList.Rows(row).Cells(5).Value

                ' The new-row placeholder and emptied rows have no property number and are
                ' skipped. VB string equality also treats Nothing as "".
                If IsNothing(property_no) = True Or property_no = "" Then
                Else
                    clsPro.SaveARItems(acknowledgement_receipt_no, property_no, status)
                End If
            Next
            MsgBox("Record saved.", vbInformation + vbOKOnly, "Saved")
            lblARNo.Text = ""
            txtReason.Text = ""
            CBFrom.Text = ""
            CBOffice.Text = ""
            CBOfficer.Text = ""

            dgList.Rows.Clear()
        Else
            Try
                clsPro.SaveARDetails(acknowledgement_receipt_no, reasonReturn, date_of_return, given_office, given_by, username)

                For row As Integer = 0 To dgList.RowCount - 1
                    Dim property_no As String = dgList.Rows(row).Cells(1).Value
                    Dim status As String = dgList.Rows(row).Cells(5).Value
                    If IsNothing(property_no) = True Or property_no = "" Then
                    Else
                        clsPro.SaveARItems(acknowledgement_receipt_no, property_no, status)
                    End If
                Next
                MsgBox("Record saved.", vbInformation + vbOKOnly, "Saved")
                lblARNo.Text = ""
                txtReason.Text = ""
                CBFrom.Text = ""
                CBOffice.Text = ""
                CBOfficer.Text = ""

                dgList.Rows.Clear()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Collects the distinct PAR numbers of the listed properties, then fills the Excel template
    ''' with two identical copies of the receipt and leaves Excel open for the user.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim lstTitle As List(Of String) = New List(Of String)
        Dim row As Integer
        ' Stops at Rows.Count - 2 to leave out the new-row placeholder.
        For row = 0 To dgList.Rows.Count - 2
            Dim prop_no As String = dgList.Rows(row).Cells(1).Value
            Dim prop_query As String = "Select par_no from tbl_transfer where property_no = '" & EscapeSql(prop_no) & "'"
            Dim prop_table As DataTable = LocalConnect(prop_query)
            Dim par_no As String
            ' Takes the first tbl_transfer row for the property. Rows(0) raises an exception if
            ' the property has no transfer row.
            par_no = prop_table.Rows(0).Item(0).ToString

            If lstTitle.Contains(par_no) Then
            Else
                lstTitle.Add(par_no)
            End If
        Next
        Dim par_no2 As String = String.Join(", ", lstTitle)

        ' Item rows are pre-incremented in the loop, so they start at sheet rows 7 and 32. The
        ' lower copy is laid out 25 rows below the upper one.
        Dim rowExcel = 6
        Dim rowExcel2 = 31
        Dim col As Integer
        ' The template is expected in a DORDEFEN-SupplySystemReports folder under the user's
        ' Documents.
        Dim Folder = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports")

        Dim x As Object
        Dim y As Object
        Dim ws As Object

        ' Excel is late-bound through COM, so every member call on x, y and ws is resolved at run
        ' time.
        x = CreateObject("Excel.Application")
        Try
        y = x.Workbooks.Open(Folder & "\Acknowledgement Receipt.xltx")

        ws = y.WorkSheets(1)
        With ws
            ' Upper copy header: AR number, PAR numbers, date, office, reason, officer and the
            ' logged-in user.
            .cells(5, 9) = lblARNo.Text
            .cells(17, 4) = par_no2
            .cells(18, 4) = DateReturned.Value.ToShortDateString
            .cells(18, 9) = CBOffice.Text
            .cells(19, 4) = txtReason.Text

            .cells(22, 7) = CBOfficer.Text
            .cells(24, 3) = frmMain.lblUsername.Text.Trim

            ' The same header fields for the lower copy, each 25 rows further down.
            .cells(30, 9) = lblARNo.Text
            .cells(42, 4) = par_no2
            .cells(43, 4) = DateReturned.Value.ToShortDateString
            .cells(43, 9) = CBOffice.Text
            .cells(44, 4) = txtReason.Text

            .cells(47, 7) = CBOfficer.Text
            .cells(49, 3) = frmMain.lblUsername.Text.Trim

            ' Runs to RowCount - 1, so the new-row placeholder is included and writes empty
            ' values.
            For row2 = 0 To dgList.RowCount - 1
                rowExcel = rowExcel + 1
                rowExcel2 = rowExcel2 + 1

                ' Grid columns 1 to 6 map to sheet columns 10, 4, 2, 3, 9 and 8 respectively.
                ' Column 0 (marker) and column 7 (status) fall outside the cases and are not
                ' exported.
                For col = 1 To dgList.Columns.Count - 1
                    Select Case col
                        Case 1
                            .cells(rowExcel, col + 9) = dgList.Rows(row2).Cells(col).Value
                            .cells(rowExcel2, col + 9) = dgList.Rows(row2).Cells(col).Value
                        Case 2
                            .cells(rowExcel, col + 2) = dgList.Rows(row2).Cells(col).Value
                            .cells(rowExcel2, col + 2) = dgList.Rows(row2).Cells(col).Value
                        Case 3
                            .cells(rowExcel, col - 1) = dgList.Rows(row2).Cells(col).Value
                            .cells(rowExcel2, col - 1) = dgList.Rows(row2).Cells(col).Value
                        Case 4
                            .cells(rowExcel, col - 1) = dgList.Rows(row2).Cells(col).Value  'unit
                            .cells(rowExcel2, col - 1) = dgList.Rows(row2).Cells(col).Value
                        Case 5
                            .cells(rowExcel, col + 4) = dgList.Rows(row2).Cells(col).Value
                            .cells(rowExcel2, col + 4) = dgList.Rows(row2).Cells(col).Value
                        Case 6
                            .cells(rowExcel, col + 2) = dgList.Rows(row2).Cells(col).Value
                            .cells(rowExcel2, col + 2) = dgList.Rows(row2).Cells(col).Value
                    End Select
                Next
            Next
        End With

        Catch
            ' On any failure, Excel is closed so no hidden instance is left behind, and the
            ' exception is rethrown to the caller.
            x.Quit()
            Throw
        End Try
        ' Excel is shown only after every cell is written.
        x.Visible = True
    End Sub

    ''' <summary>
    ''' Caps the receipt at ten item rows.
    ''' </summary>
    Private Sub dgList_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgList.UserAddedRow
        ' Rows.Count includes the new placeholder row created when the user starts a row. It
        ' exceeds 10 once ten real rows exist, and turning off adding removes the placeholder.
        If dgList.Rows.Count > 10 Then
            dgList.AllowUserToAddRows = False
            MsgBox("You have reached maximum number of row of the form. Save this form and please create a new record.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Row Limit Reached")
        Else
            dgList.AllowUserToAddRows = True
        End If
    End Sub

    Private Sub CBFrom_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBFrom.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Header clicks have RowIndex -1 and are ignored. Column 0 removes a row, while columns 1 and
    ''' 2 look up a row from its property number or description.
    ''' </summary>
    Private Sub dgList_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgList.CellMouseClick
        If (e.RowIndex < 0) Then
            Return
        Else

        End If
        Dim query As String
        If e.ColumnIndex = 0 Then
            ' In edit mode, an empty marker means the item is already returned, so it cannot be
            ' removed. The placeholder row is never removed, because the grid does not allow
            ' removing it.
            If Me.Text = "Edit AR Details" And dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "" Then
                MsgBox("Unable to process operation. Property already returned/issued to the accountable officer.")
            ElseIf Not dgList.Rows(e.RowIndex).IsNewRow Then
                ' Removed once the click is handled: Mono's grid reads the clicked row again after
                ' this handler returns.
                BeginInvoke(New MethodInvoker(Sub() dgList.Rows.RemoveAt(e.RowIndex)))
            End If

        ElseIf e.ColumnIndex = 1 Then
            ' Acts only while the description is still empty, so a row that is already filled is
            ' not looked up again.
            If dgList.Rows(e.RowIndex).Cells(2).Value Is Nothing Then
                Dim row4 As Integer
                Dim searchproperty As String = dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                ' Scans all other rows for the same property number. On a match, the cell is
                ' cleared and, if the row is real and has no marker yet, the row is removed after
                ' the click is handled.
                For row3 = 0 To dgList.RowCount - 1
                    Dim property_no2 As String = dgList.Rows(row3).Cells(1).Value
                    If row3 = e.RowIndex Then
                    ElseIf property_no2 = searchproperty Then
                        row4 = e.RowIndex
                        dgList.Rows(e.RowIndex).Cells(1).Value = Nothing
                        MsgBox("Property already added to the table.", MsgBoxStyle.OkOnly, "Add Failed")

                        'Duplicate
                        If dgList.Rows(row4).IsNewRow Then

                        Else
                            If IsNothing(dgList.Rows(row4).Cells(0).Value) Then
                                BeginInvoke(New MethodInvoker(Sub() dgList.Rows.RemoveAt(row4)))
                            End If

                        End If
                        Exit Sub
                    End If
                Next
                ' Nothing means no property has been chosen yet, so no query is run.
                If searchproperty Is Nothing Then Exit Sub

                ' Same availability filter as the officer list, narrowed to one property. It does
                ' not exclude items already on pending ARs.
                query = "Select tbl_property.fund_cluster as 'Fund Cluster', tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , 
                                        concat(tbl_property.ppe,', ', tbl_property.desc) as 'Description', tbl_transfer.property_no as 'Property Number', 
                                        tbl_transfer.par_no as 'PAR Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.add_desc as 'Serial Number', tbl_property.life_span as 'Est. Useful Life', 
                                        tbl_transfer.office as 'Office', tbl_transfer.remarks as 'Remarks' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.from_officer = '" & EscapeSql(CBOfficer.Text.Trim) & "' and 
                                        tbl_property.RLSDDP_no is null and tbl_property.property_no = '" & EscapeSql(searchproperty.Trim) & "' And tbl_transfer.to_officer Is null And 
                                        tbl_property.is_deleted = 0"

                Dim proTable As DataTable = LocalConnect(query)

                ' Only the first matching row is used. Exit Sub stops after filling the cells and
                ' setting the "Remove" marker.
                For Each proRw As DataRow In proTable.Rows
                    Dim quantity As String = proRw.Item(1).ToString
                    Dim item_unit As String = proRw.Item(2).ToString
                    Dim property_ppedesc As String = proRw.Item(3).ToString & ", " & proRw.Item(7).ToString
                    Dim unit_price As String = proRw.Item(6).ToString
                    Dim fund_cluster As String = proRw.Item(0).ToString

                    dgList.Rows(e.RowIndex).Cells(2).Value = property_ppedesc
                    dgList.Rows(e.RowIndex).Cells(3).Value = quantity
                    dgList.Rows(e.RowIndex).Cells(4).Value = item_unit
                    dgList.Rows(e.RowIndex).Cells(5).Value = fund_cluster
                    dgList.Rows(e.RowIndex).Cells(6).Value = unit_price
                    dgList.Rows(e.RowIndex).Cells(0).Value = "Remove"
                    Exit Sub
                Next
            Else

            End If
        ElseIf e.ColumnIndex = 2 Then
            ' Mirror of the column-1 case: used only while the property number is empty, and the
            ' description is the search key.
            If dgList.Rows(e.RowIndex).Cells(1).Value Is Nothing Then
                Dim row2 As Integer
                Dim searchdesc As String = dgList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                If searchdesc = Nothing Then Exit Sub
                ' A duplicate description clears this cell. Unlike the column-1 case, the row
                ' itself is kept.
                For row = 0 To dgList.RowCount - 1
                    Dim currentdesc As String = dgList.Rows(row).Cells(2).Value
                    If row = e.RowIndex Then
                    ElseIf currentdesc = searchdesc Then
                        row2 = e.RowIndex

                        dgList.Rows(e.RowIndex).Cells(2).Value = Nothing
                        MsgBox("Property already added to the table.", MsgBoxStyle.OkOnly, "Add Failed")
                        Exit Sub
                    End If
                Next

                Dim query2 As String

                ' Matches the full "ppe, desc, add_desc" text built in
                ' CBOfficer_SelectedIndexChanged. An item with a different add_desc therefore
                ' finds no row.
                query2 = "Select tbl_property.fund_cluster as 'Fund Cluster', tbl_transfer.qty as 'QTY', tbl_property.unit as 'Unit' , concat(tbl_property.ppe,', ', tbl_property.desc) as 'Description', 
                                        tbl_transfer.property_no as 'Property Number', tbl_transfer.par_no as 'PAR Number', tbl_property.amount / tbl_property.qty as 'Unit Price' , 
                                        tbl_property.add_desc as 'Serial Number', tbl_property.life_span as 'Est. Useful Life', 
                                        tbl_transfer.office as 'Office', tbl_transfer.remarks as 'Remarks' from tbl_transfer left join tbl_property on 
                                        tbl_transfer.property_no = tbl_property.property_no where tbl_transfer.from_officer = '" & EscapeSql(CBOfficer.Text.Trim) & "' and 
                                        tbl_property.RLSDDP_no is null and  concat(tbl_property.ppe,', ', tbl_property.desc,', ', tbl_property.add_desc) = '" & EscapeSql(searchdesc.Trim) & "' 
                                        And tbl_transfer.to_officer Is null And tbl_property.is_deleted = 0"

                Dim proTable As DataTable = LocalConnect(query2)

                ' Fills the property number and the remaining cells from the first match, then
                ' stops.
                For Each proRw As DataRow In proTable.Rows
                    Dim quantity As String = proRw.Item(1).ToString
                    Dim unit As String = proRw.Item(2).ToString
                    Dim property_no As String = proRw.Item(4).ToString
                    Dim unit_price As String = proRw.Item(6).ToString
                    Dim fund_cluster As String = proRw.Item(0).ToString

                    dgList.Rows(e.RowIndex).Cells(1).Value = property_no
                    dgList.Rows(e.RowIndex).Cells(3).Value = quantity
                    dgList.Rows(e.RowIndex).Cells(4).Value = unit
                    dgList.Rows(e.RowIndex).Cells(5).Value = fund_cluster
                    dgList.Rows(e.RowIndex).Cells(6).Value = unit_price
                    dgList.Rows(e.RowIndex).Cells(0).Value = "Remove"
                    Exit Sub
                Next
            Else

            End If
        End If
    End Sub
End Class
