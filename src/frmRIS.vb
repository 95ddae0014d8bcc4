' Records requisition and issue slips (RIS) that take stock out against a purchase order, and
' reopens saved slips for correction. The form's caption picks the mode: "Edit Supply and Property
' Issuance" shows a saved slip locked until btnEdit unlocks it and adds per-row Edit and Delete
' buttons, while any other caption builds a new slip whose number Issuance.NewRIS derives from the
' date. Picking a PO fills the header and the line grid, and leaving txtRIS on a saved number
' switches the form to edit mode. Saving writes the header to tbl_ris and each line through
' Issuance.SaveRIS, lowering stock with Issuance.SubtractStockRIS, and btnExport copies the slip
' into an Excel template. Handlers share state through the caption, selectedPO and row colours,
' where red marks a line with no available balance.
Imports System.Globalization
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class frmRIS
    Public Issuance As New clsIssuance
    Public Report As New clsReports
    ''' <summary>
    ''' Slip date text supplied by the opener in edit mode; the load applies it with CDate, so it
    ''' must parse as a date under the current culture or the load throws.
    ''' </summary>
    Public StrDate As String
    Public Stock As New clsStock
    Public Supplier As New clsSupplier
    Public Employee As New clsEmployee
    ''' <summary>
    ''' RIS number of the slip to open; read only when the form loads in edit mode, to fill txtRIS
    ''' and pull that slip's lines.
    ''' </summary>
    Public StrRIS As String
    ''' <summary>
    ''' Declared without a type, so it is an Object; it holds the PO text captured when the PO list
    ''' drops down, for comparison with the next choice.
    ''' </summary>
    Private selectedPO

    ''' <summary>
    ''' Returns "" for Nothing, otherwise the value escaped by MySqlHelper.EscapeString so it can
    ''' sit inside a single-quoted SQL literal. User-typed values concatenated into this form's
    ''' queries pass through it, while dates are built by ToString with a fixed invariant format and
    ''' are added as they are.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Fills every pick list from the database, then sets up one of two modes chosen by the caption
    ''' the opener gave: edit mode shows a saved slip read-only, anything else starts a new slip for
    ''' the logged-in issuer.
    ''' </summary>
    Private Sub frmRIS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(btnAdd, "Add")
        ToolTip1.SetToolTip(btnCancel, "Close form")
        ToolTip1.SetToolTip(btnEdit, "Edit")
        ToolTip1.SetToolTip(btnExport, "Export form to Excel file.")
        ToolTip1.SetToolTip(btnSave, "Save form")

        Dim q As DataTable
        ' Every stored RIS number feeds txtRIS's autocomplete, so a user can type a saved number
        ' and open it through txtRIS_LostFocus.
        q = LocalConnect("Select ris_no from tbl_ris")
        For Each dr As DataRow In q.Rows
            txtRIS.AutoCompleteCustomSource.Add(dr(0))
        Next

        If Me.Text = "Edit Supply and Property Issuance" Then
            Dim q1, q2, q3, q4 As DataTable
            Dim dr1, dr2, dr3, dr4, dr5 As DataRow
            ' Edit mode starts with no new row; btnEdit switches the new row on only after the
            ' Edit and Delete button columns exist.
            dgRecord.AllowUserToAddRows = False
            btnEdit.Visible = True
            btnAdd.Visible = False
            dgRecord.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

            txtRIS.Text = StrRIS
            ' Only the RIS box stays open; the header stays locked until btnEdit unlocks it.
            txtRIS.Enabled = True
            txtFund.Enabled = False
            txtPO.Enabled = False
            txtReceived.Enabled = False
            txtRequested.Enabled = False
            cbOffice.Enabled = False
            cbSupplier.Enabled = False
            DTReceived.Enabled = False
            cbIssuedBy.Enabled = False

            btnSave.Visible = True

            For Each drx As DataRow In Stock.ListPODetails.Rows
                txtPO.Items.Add(drx(0).ToString)
            Next
            For Each dre As DataRow In Employee.EmployeeList.Rows
                txtReceived.Items.Add(dre(0).ToString)
                txtRequested.Items.Add(dre(0).ToString)
            Next
            For Each drf As DataRow In Stock.ListFundCluster.Rows
                txtFund.Items.Add(drf(0).ToString)

            Next
            q1 = LocalConnect("Select stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
            For Each dr1 In q1.Rows
                ' AddRange takes a ParamArray, so each string adds exactly one item to the stock
                ' number combo column.
                clmStockNo.Items.AddRange(dr1(0).ToString)

            Next
            Try
                ' Each description item has the form "items, description", the same shape as the
                ' concat(items, ', ', description) that CellEndEdit matches when a description is
                ' chosen; a failed query leaves the list as far as it got.
                q2 = LocalConnect("Select items, description from tbl_items where is_deleted = 0 and stock_no <> ''")
                For Each dr2 In q2.Rows
                    Dim dbtype = String.Concat(dr2(0).ToString)
                    Dim dbtype2 = String.Concat(dr2(1).ToString)
                    Dim dbTypeCombined = String.Format("{0}, {1}", dbtype, dbtype2)
                    clmDesc.Items.AddRange(dbTypeCombined)
                Next
            Catch
            End Try

            q3 = LocalConnect("Select distinct office from tbl_office where is_deleted = 0")
            For Each dr3 In q3.Rows
                cbOffice.Items.Add(dr3(0).ToString)
            Next
            q4 = LocalConnect("Select name from tbl_supplier")
            For Each dr4 In q4.Rows
                cbSupplier.Items.Add(dr4(0).ToString)
            Next
            Dim q5 As DataTable = LocalConnect("Select user_name from tbl_users")
            For Each dr5 In q5.Rows

            Next

            ' Each row from Issuance.DisplayDTRIS is copied value for value into the six data
            ' columns of the grid, in the order the query returns them.
            For Each dr6 As DataRow In Issuance.DisplayDTRIS(StrRIS).Rows
                Dim row1 As String = dr6(0).ToString
                Dim row2 As String = dr6(1).ToString
                Dim row3 As String = dr6(2).ToString
                Dim row4 As String = dr6(3).ToString
                Dim row5 As String = dr6(4).ToString
                Dim row6 As String = dr6(5).ToString
                ' The balance after the issuance fills Available QTY, then the issued QTY and Remarks.
                dgRecord.Rows.Add(row1, row2, row3, row4, row5, row6)
            Next
            ' The grid accepts edits, but each loaded line is locked; the Edit button in a line's
            ' column 6 later unlocks just that line.
            dgRecord.ReadOnly = False
            For i = 0 To dgRecord.Rows.Count - 1
                dgRecord.Rows(i).ReadOnly = True
            Next


        Else

            ' A new slip is issued by whoever is logged in on the main form.
            cbIssuedBy.Text = frmMain.lblUsername.Text
            btnEdit.Visible = False

            ' Lists are cleared first so entries already present are not added twice; txtFund is
            ' not cleared here.
            txtPO.Items.Clear()
            cbSupplier.Items.Clear()
            For Each dr As DataRow In Stock.ListPODetails.Rows
                txtPO.Items.Add(dr(0).ToString)
            Next
            txtReceived.Items.Clear()
            txtRequested.Items.Clear()
            For Each dr As DataRow In Employee.EmployeeList.Rows
                txtReceived.Items.Add(dr(0).ToString)
                txtRequested.Items.Add(dr(0).ToString)
            Next

            For Each dr As DataRow In Stock.ListFundCluster.Rows
                txtFund.Items.Add(dr(0).ToString)

            Next
            Dim q1 As DataTable = LocalConnect("Select stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
            For Each dr1 As DataRow In q1.Rows
                clmStockNo.Items.AddRange(dr1(0).ToString)
            Next
            Try
                Dim q2 As DataTable = LocalConnect("Select items, description from tbl_items where is_deleted = 0 and stock_no <> ''")
                For Each dr2 As DataRow In q2.Rows
                    Dim dbtype = String.Concat(dr2(0).ToString)
                    Dim dbtype2 = String.Concat(dr2(1).ToString)
                    Dim dbTypeCombined = String.Format("{0}, {1}", dbtype, dbtype2)
                    clmDesc.Items.AddRange(dbTypeCombined)
                Next
            Catch
            End Try

            Dim q3 As DataTable = LocalConnect("Select distinct office from tbl_office where is_deleted = 0")
            For Each dr3 As DataRow In q3.Rows
                cbOffice.Items.Add(dr3(0).ToString)
            Next
            Dim q4 As DataTable = LocalConnect("Select name from tbl_supplier")
            For Each dr4 As DataRow In q4.Rows
                cbSupplier.Items.Add(dr4(0).ToString)
            Next
            Dim q5 As DataTable = LocalConnect("Select user_name from tbl_users")
            For Each dr5 As DataRow In q5.Rows

            Next

            ' The new slip number is derived from the picked date, and DTReceived_ValueChanged
            ' regenerates it whenever the date changes in this mode.
            txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
            DTReceived.Format = DateTimePickerFormat.Custom
            ' The picker shows a 12-hour clock, while every save formats the value as yyyy-MM-dd
            ' HH:mm:ss with the invariant culture, independent of this display.
            DTReceived.CustomFormat = "yyyy-MM-dd hh:mm tt"
            Try
                ' Unit and available balance are filled from lookups in CellEndEdit, not typed;
                ' the Catch covers a grid without these named columns.
                dgRecord.Columns.Item("clmUnit").ReadOnly = True
                dgRecord.Columns.Item("clmQuantity").ReadOnly = True
            Catch

            End Try

        End If
        If Me.Text = "Edit Supply and Property Issuance" Then
            ' Applied after both branches so the saved slip's date replaces the picker default;
            ' CDate throws if StrDate is empty or not a date in the current culture.
            DTReceived.Value = CDate(StrDate)
        End If
        dgRecord.Visible = True

    End Sub

    ''' <summary>
    ''' Lets combo cells accept typing, with suggestions from their own item list, instead of
    ''' selection only; any failure is ignored and the cell keeps its default style.
    ''' </summary>
    Private Sub dgRecord_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgRecord.EditingControlShowing
        Try
            If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
                Dim cb As ComboBox = TryCast(e.Control, ComboBox)
                cb.DropDownStyle = ComboBoxStyle.DropDown
                cb.AutoCompleteSource = AutoCompleteSource.ListItems
                cb.AutoCompleteMode = AutoCompleteMode.Suggest
            End If
        Catch
        End Try
    End Sub

    Private Sub tbQTY_TextChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Accepts a digit only if appending it to the current text gives a number no larger than the
    ''' row's available balance, and always accepts backspace; any other key is blocked. Example:
    ''' text "1" with balance 15 accepts "5" (15) but refuses "6" (16).
    ''' </summary>
    Private Sub tbQTY_Keypress(sender As Object, e As KeyPressEventArgs)
        Dim textbox = DirectCast(sender, TextBox)
        Dim initialValue As String = textbox.Text

        Dim newValue = CInt(Val(initialValue & e.KeyChar.ToString))

        Dim totalValue As Integer = CInt(Val(dgRecord.CurrentRow.Cells("clmQuantity").Value))

        If IsNumeric(e.KeyChar.ToString) Then
            If newValue <= totalValue Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        ElseIf e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub cbDivision_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Saves by mode. Edit mode rewrites the header and then each line. New mode checks balances,
    ''' inserts the header, then saves each line. Both end by clearing the grid and showing a fresh
    ''' RIS number.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Me.Text = "Edit Supply and Property Issuance" Then

            Dim strFund = txtFund.Text.Trim
            Dim strOffice = cbOffice.Text.Trim
            Dim strPO = txtPO.Text.Trim
            Dim strSupplier = cbSupplier.Text.Trim
            Dim StrRIS = txtRIS.Text.Trim
            Dim Strdate = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim strRequested = txtRequested.Text.Trim
            Dim strReceived = txtReceived.Text.Trim
            ' The header is written once from the raw control texts, not the trimmed copies above,
            ' and records the logged-in user as editor.
            Stock.UpdateRISDetails(txtFund.Text, txtPO.Text, txtRIS.Text, Strdate, txtRequested.Text, cbOffice.Text, cbIssuedBy.Text, txtReceived.Text, cbSupplier.Text, frmMain.lblUsername.Text)
            ' Rows.Count - 2 leaves out the grid's last row, which is the empty new row while
            ' AllowUserToAddRows is on.
            For i As Integer = 0 To Val(dgRecord.Rows.Count) - 2
                Dim strStock As String = dgRecord.Rows(i).Cells("clmStockNo").Value
                ' Implicit conversion: a Nothing cell gives 0, and text that is not a number
                ' throws, which stops the loop after earlier lines were already written.
                Dim strQTY As Integer = dgRecord.Rows(i).Cells("clmQTY").Value
                Dim strRemarks As String = dgRecord.Rows(i).Cells("clmRemarks").Value
                Dim strAQTY As String = dgRecord.Rows(i).Cells("clmQuantity").Value
                Dim stritem As String = dgRecord.Rows(i).Cells(0).Value
                Dim strdesc As String = dgRecord.Rows(i).Cells(5).Value
                Dim strUnit As String = dgRecord.Rows(i).Cells(3).Value
                Dim strRow = dgRecord.Rows(i).Cells(4).Value.ToString
                ' A line with no stock card row for this RIS and stock number is new, so it is
                ' saved and its quantity subtracted from stock. An existing line is rewritten
                ' through Stock.UpdateRIS with cell 0 (stock number), cell 4 (issued quantity),
                ' cell 5 (remarks) and cell 3 (balance), in that argument order.
                Dim Q1 As DataTable = LocalConnect("Select * from tbl_stockcard where ris = '" & SqlText(StrRIS) & "' and stock_no = '" & SqlText(strStock) & "'")
                If Q1.Rows.Count = 0 Then

                    Issuance.SaveRIS(strFund, strOffice, strPO, strSupplier, StrRIS, Strdate, strStock, strQTY, strRemarks, strRequested, strReceived, frmMain.lblUsername.Text)
                    Issuance.SubtractStockRIS(strStock, strQTY)
                Else
                    Stock.UpdateRIS(txtRIS.Text, Strdate, stritem, Val(strRow), strdesc, Val(strUnit), frmMain.lblUsername.Text)
                End If
            Next
            ' After saving, the form leaves edit mode: controls are unlocked, the caption returns
            ' to the new-slip one and the button columns are removed, so the next save takes the
            ' new-slip path.
            btnEdit.Image = My.Resources.Resources.Edit_File_48px
            txtRIS.Enabled = True
            txtFund.Enabled = True
            txtPO.Enabled = True
            txtReceived.Enabled = True
            txtRequested.Enabled = True
            cbOffice.Enabled = True
            cbSupplier.Enabled = True
            DTReceived.Enabled = True
            dgRecord.Enabled = True
            cbIssuedBy.Enabled = True
            btnEdit.Visible = False
            Me.Text = "Supply and Property Issuance"
            ' More than six columns means AddRowButtons ran; removing both columns by name brings
            ' the grid back to its six data columns.
            If dgRecord.ColumnCount > 6 Then
                dgRecord.Columns.Remove(dgRecord.Columns("clmDelete"))
                dgRecord.Columns.Remove(dgRecord.Columns("clmEdit"))
            End If
            txtRIS.Text = ""
            txtFund.Text = ""
            txtPO.Text = ""
            txtReceived.Text = ""
            txtRequested.Text = ""
            cbOffice.Text = ""
            cbSupplier.Text = ""
            DTReceived.Text = ""
            dgRecord.Enabled = True
            cbIssuedBy.Text = ""
        Else
            Dim intRowCount As Integer = Val(dgRecord.Rows.Count) - 2
            ErrorProvider1.Clear()
            For i As Integer = 0 To intRowCount
                ' Every line must show a positive available balance before anything is written,
                ' and an empty balance also fails, so a single such line aborts the whole save.
                ' Example: balances 12 and 0 give the message and nothing is stored.
                If dgRecord.Rows(i).Cells("clmQuantity").Value > 0 Then

                Else
                    MsgBox("Cannot save RIS with item/s without available stock. Form Not saved", MsgBoxStyle.Exclamation, "R.I.S Form")
                    Return
                End If
            Next
            Dim strPO As String = txtPO.Text.Trim
            Dim strReceived As String = txtReceived.Text.Trim
            Dim strFund As String = txtFund.Text.Trim
            Dim strOffice As String = cbOffice.Text.Trim
            Dim strDate As String = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim strSupplier As String = cbSupplier.Text.Trim
            Dim StrRIS As String = txtRIS.Text.Trim
            ' The header row is inserted once, before the lines; the date string is
            ' invariant-formatted and the other values are escaped by SqlText.
            Dim strsaveRIS = "Insert into tbl_ris (ris_no, po, date, issued_by,received_by, last_edit_by) Values ('" & SqlText(StrRIS) & "',  '" & SqlText(strPO) & "', '" & strDate & "',  '" & SqlText(cbIssuedBy.Text) & "', '" & SqlText(strReceived) & "', '" & SqlText(frmMain.lblUsername.Text) & "')"
            EditDatabase(strsaveRIS)
            For i As Integer = 0 To Val(dgRecord.Rows.Count) - 2
                Static strStockNo As String
                strStockNo = dgRecord.Rows(i).Cells("clmStockNo").Value
                Dim strQTY As Integer = dgRecord.Rows(i).Cells("clmQTY").Value
                Dim strRemarks As String = dgRecord.Rows(i).Cells("clmRemarks").Value
                Dim strAQTY As String = dgRecord.Rows(i).Cells("clmQuantity").Value
                Dim strRequested As String = txtRequested.Text.Trim
                Dim intendedRowCount As Integer = Val(strAQTY) - Val(strQTY)
                Dim CurrentRow As Integer = Val(dgRecord.Rows.Count - 1)
                ' For each line, stock is lowered first and the stock card line saved after, both
                ' with the issued quantity from clmQTY.
                Issuance.SubtractStockRIS(strStockNo, strQTY)
                Issuance.SaveRIS(strFund, strOffice, strPO, strSupplier, StrRIS, strDate, strStockNo, strQTY, strRemarks, strRequested, strReceived, frmMain.lblUsername.Text)

                If (frmStockCard.Visible = True) Then
                    frmStockCard.MaximizeBox = True
                End If
            Next
        End If
        ' Both paths end here: the grid is emptied and a new RIS number is proposed for the
        ' current picker date.
        dgRecord.Rows.Clear()
        txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
        txtFund.Text = ""
        txtPO.Text = ""
        txtReceived.Text = ""
        txtRequested.Text = ""
        cbOffice.Text = ""
        cbSupplier.Text = ""
        MsgBox("Items successfully updated and saved.", MsgBoxStyle.Information, "R.I.S Form")


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmRIS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The PO captured at a drop-down belongs to this slip: the next slip opened is not
        ' compared with it.
        selectedPO = ""
    End Sub

    Private Sub ComboboxDesc_SelectionChangeCommitted(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Reacts to three editable data columns: 0 and 2 pick an item by stock number or by
    ''' description and fill the rest of the row with its balance, and 4 checks an issued quantity
    ''' against the balance.
    ''' </summary>
    Private Sub dgRecord_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgRecord.CellEndEdit
        Dim CheckDGQTY As Integer

        ' Only stock card entries dated strictly before the slip's date count, and the latest of
        ' them gives the balance. Example: entries at 09:00 (balance 20) and 11:00 (balance 12)
        ' with a slip at 10:00 give 20.
        Dim Strdate = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)

        If e.ColumnIndex = 0 Then
            Dim strStockNo As String = dgRecord.Rows.Item(e.RowIndex). _
                Cells(e.ColumnIndex).Value
            Dim q As DataTable
            q = LocalConnect("Select qty ,unit, concat(items , ', ' , description) as ItemDesc from tbl_items where stock_no = '" & SqlText(strStockNo) & "' and is_deleted = 0")
            Dim q1 As DataTable
            q1 = LocalConnect("Select date, bal_qty, supplier from tbl_stockcard where stock_no = '" & SqlText(strStockNo) & "'and tbl_stockcard.date < '" & Strdate & "' order by date desc limit 1")
            ' Every other row, the new row included, is compared; a repeat shows a message and
            ' leaves this row without balance, description or unit.
            For i = 0 To dgRecord.RowCount - 1
                If i = dgRecord.CurrentRow.Index() Then
                    Continue For
                End If
                Dim checkstock As String = dgRecord.Rows(i).Cells("clmStockNo").Value
                If checkstock = strStockNo Then
                    MsgBox("Item already selected.", MsgBoxStyle.Exclamation, "R.I.S Form")
                    Exit Sub
                End If
            Next
            ' LIMIT 1 gives at most one row; with no earlier stock card entry the loop does
            ' nothing and the balance cell keeps whatever it held.
            For Each dr1 As DataRow In q1.Rows
                If dr1(1).ToString Is Nothing Then
                    dgRecord.CurrentRow.Cells("clmQuantity").Value = 0
                Else
                    dgRecord.CurrentRow.Cells("clmQuantity").Value = dr1(1).ToString
                End If
                Exit For
            Next
            ' Description and unit come from the item master; its qty column is not used here.
            For Each dr As DataRow In q.Rows
                dgRecord.CurrentRow.Cells("clmDesc").Value = dr(2).ToString
                dgRecord.CurrentRow.Cells("clmUnit").Value = dr(1).ToString
            Next

            ' Green marks a line that can be issued and red one without balance, and the per-row
            ' Save button refuses red lines. An empty balance converts to 0 and turns the row red.
            CheckDGQTY = dgRecord.CurrentRow.Cells("clmQuantity").Value
            If CheckDGQTY > 0 Then
                dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.LightGreen
            Else
                dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.Red
            End If
        ElseIf e.ColumnIndex = 2 Then

            Try
                Dim strDesc As String = dgRecord(e.ColumnIndex, e.RowIndex).Value.ToString
                Dim q As DataTable
                ' HAVING lets the filter use the ItemDesc alias, so it matches the "items,
                ' description" text offered in the description list.
                q = LocalConnect("Select qty ,unit, concat(items , ', ' , description) as ItemDesc, stock_no from tbl_items where is_deleted = 0 having ItemDesc = '" & SqlText(strDesc) & "'")
                ' Static: if no item matches, the stock number found on an earlier call is kept
                ' and used for the balance query.
                Static strFoundStock As String
                For Each dr As DataRow In q.Rows
                    strFoundStock = dr(3).ToString
                Next
                Dim Strdate2 = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Dim q1 As DataTable
                q1 = LocalConnect("Select date, bal_qty, supplier from tbl_stockcard where stock_no = '" & SqlText(strFoundStock) & "'and tbl_stockcard.date < '" & Strdate2 & "' order by date desc limit 1")
                For i = 0 To dgRecord.RowCount - 1
                    If i = dgRecord.CurrentRow.Index() Then
                        Continue For
                    End If
                    Dim checkstock As String = dgRecord.Rows(i).Cells("clmDesc").Value
                    If checkstock = strDesc Then
                        MsgBox("Item already selected.", MsgBoxStyle.Exclamation, "R.I.S Form")
                        Exit Sub
                    End If
                Next
                ' The latest earlier balance fills the available quantity; the stock number and
                ' unit then come from the matched item.
                For Each dr1 As DataRow In q1.Rows
                    Dim checks As String = dr1(1).ToString
                    dgRecord.CurrentRow.Cells("clmQuantity").Value = dr1(1).ToString
                    Exit For
                Next

                For Each dr As DataRow In q.Rows
                    dgRecord.CurrentRow.Cells("clmStockNo").Value = dr(3).ToString
                    dgRecord.CurrentRow.Cells("clmUnit").Value = dr(1).ToString
                Next
                CheckDGQTY = dgRecord.CurrentRow.Cells("clmQuantity").Value
                If CheckDGQTY > 0 Then
                    dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.LightGreen
                Else
                    dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                End If
            Catch

            End Try

        ElseIf e.ColumnIndex = 4 Then
            Try

                ' In edit mode a new quantity is checked by recomputing the balance from the issue
                ' already saved for this line.
                If Me.Text = "Edit Supply and Property Issuance" Then
                    Dim strStock As String = ""
                    strStock = dgRecord.Rows(e.RowIndex).Cells(0).Value.ToString
                    Dim q As DataTable
                    ' Finds the stock card line this slip already holds for the row's stock
                    ' number; result column 3 is the quantity issued before and column 5 the item
                    ' master quantity.
                    q = LocalConnect("Select distinct tbl_stockcard.stock_no, tbl_items.unit, concat(tbl_items.items, ', ', tbl_items.description), 
                                                              tbl_stockcard.qty, tbl_stockcard.remarks, tbl_items.qty from tbl_items, tbl_stockcard 
                                                              left join tbl_ris on tbl_ris.ris_no = tbl_stockcard.ris where tbl_stockcard.ris = '" & SqlText(txtRIS.Text.Trim) & "' and 
                                                              tbl_items.stock_no = '" & SqlText(strStock) & "' and tbl_stockcard.stock_no = tbl_items.stock_no")
                    ' Static: these values persist between calls, so when an unsaved line has no
                    ' earlier stock card entry, the values of the previous edit are reused.
                    Static QTYDiff As Integer = 0
                    Static RowQTY As Integer = 0
                    Static RowQTY2 As Integer = 0
                    Dim userEntry As Integer = CInt(Val(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString))
                    If userEntry = 0 Then
                        MsgBox("Value not valid. You cannot change value to 0.", MsgBoxStyle.Information, "Information")
                        Exit Sub
                    Else
                        ' A line not yet on the stock card uses the latest balance before the slip
                        ' date as its base, with nothing issued so far, so the difference is minus
                        ' the entry.
                        If q.Rows.Count = 0 Then


                            Dim q1 As DataTable = LocalConnect("Select qty, bal_qty, supplier from tbl_stockcard where stock_no = '" & SqlText(strStock) & "' and 
                                                                     tbl_stockcard.date < '" & Strdate & "' order by date desc limit 1")
                            For Each dr As DataRow In q1.Rows
                                RowQTY2 = Val(dr(1).ToString)
                                RowQTY = 0
                                QTYDiff = RowQTY - userEntry
                            Next
                        Else
                            ' For a saved line the difference is the old issue minus the new
                            ' entry, and it is added to the item quantity. Example: issued 5, item
                            ' quantity 10 and new entry 8 give 5 - 8 + 10 = 7.
                            For Each dr As DataRow In q.Rows
                                RowQTY2 = Val(dr(5).ToString)
                                RowQTY = Val(dr(3).ToString)
                                QTYDiff = RowQTY - userEntry
                                Exit For
                            Next
                        End If
                    End If
                    Dim strQTY2 As Integer = Val(dgRecord.Rows(e.RowIndex).Cells(3).Value)
                    ' A negative result shows a message, puts the old issue back in the quantity
                    ' cell and writes the negative balance into column 3, which the Update button
                    ' then refuses. Example: issued 5, quantity 10 and entry 20 give -5.
                    If (QTYDiff + RowQTY2) < 0 Then
                        MsgBox("Value not valid. Entered value will result negative value in available quantity.", MsgBoxStyle.Information, "Information")
                        dgRecord.CurrentRow.Cells(4).Value = RowQTY
                        dgRecord.CurrentRow.Cells(3).Value = QTYDiff + RowQTY2
                    Else
                        Dim intcurrentResult = QTYDiff + RowQTY2
                        dgRecord.CurrentRow.Cells(3).Value = intcurrentResult
                    End If
                Else
                    ' On a new slip, an entry above the available balance shows both values and
                    ' turns the row red, which blocks its per-row Save.
                    Dim currentCellQTY As String = dgRecord.CurrentCell.Value.ToString
                    Dim currentStockQTY As String = dgRecord.CurrentRow.Cells(3).Value.ToString
                    If Val(currentCellQTY) > Val(currentStockQTY) Then
                        MsgBox(currentCellQTY & ", " & currentStockQTY)
                        dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.Red
                    End If
                End If

            Catch ex As Exception
                ' The full exception text, stack included, is shown to the user.
                Dim strEx As String = ex.ToString
                MsgBox(strEx & "error has occured. Please contact your IT department", MsgBoxStyle.Information, "Error")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Fills the RIS.xlsx template in a reports folder under My Documents through Excel automation,
    ''' then shows Excel with the workbook unsaved, so saving is left to the user.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ' Line items start on sheet row 15, because the row counter is raised before each write.
        Dim row3 = 14
        Dim mydoc As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/DORDEFEN-SupplySystemReports")
        Dim App
        Dim Sheet
        Dim WS

        ' App, Sheet and WS are declared without types, so they are late bound and every member
        ' call on them is resolved at run time.
        App = CreateObject("Excel.Application") 'create new excel application
        Try
        Sheet = App.Workbooks.Open(mydoc & "\RIS.xlsx")
        WS = Sheet.WorkSheets(1)

        Dim rowcount As Integer = dgRecord.RowCount
        With WS
            .cells(11, 3) = cbOffice.Text.Trim
            .cells(12, 3) = txtPO.Text.Trim & " / " & cbSupplier.Text.Trim
            .cells(9, 7) = txtFund.Text.Trim
            .cells(11, 7) = txtRIS.Text.Trim
            .cells(12, 7) = DTReceived.Text
            .cells(48, 3) = txtRequested.Text.Trim
            .cells(48, 9) = txtReceived.Text.Trim

            For i As Integer = 0 To rowcount - 1
                row3 = row3 + 1
                ' The first row with an empty stock number, normally the new row, gets the closing
                ' "---Nothing Follows---" marker and ends the export; if no such row exists, no
                ' marker is written.
                If dgRecord.Rows(i).Cells(0).Value = "" Then
                    .cells(row3, 3) = "---Nothing Follows---"
                    Exit For
                End If
                .cells(row3, 1) = dgRecord.Rows(i).Cells(0).Value
                ' Grid columns map to sheet columns as follows: 1 to 2, 2 to 3, 3 to 5 and 5 to 9.
                ' A non-zero quantity (column 4) marks sheet column 6 and copies the amount to
                ' column 8, while a zero one marks column 7.
                For j As Integer = 1 To dgRecord.Columns.Count - 1
                    If j = 4 Then
                        ' QTY holds an Integer after a refused entry; VB compares a number with True as -1.
                        If CBool(dgRecord.Rows(i).Cells(j).Value) Then
                            .cells(row3, j + 2) = "x"
                            .cells(row3, j + 4) = dgRecord.Rows(i).Cells(j).Value
                        Else
                            .cells(row3, j + 3) = "x"
                        End If
                    ElseIf j > 5 Then
                        ' Columns 6 and 7 are the Edit and Delete button columns and are not exported.
                        Continue For
                    ElseIf j > 4 Then
                        .cells(row3, j + 4) = dgRecord.Rows(i).Cells(j).Value
                    ElseIf j = 3 Then
                        .cells(row3, j + 2) = dgRecord.Rows(i).Cells(j).Value
                    Else
                        .cells(row3, j + 1) = dgRecord.Rows(i).Cells(j).Value
                    End If
                Next
            Next
        End With


        Catch
            ' On any failure Excel is closed and the error rethrown, so no hidden Excel instance
            ' stays running.
            App.Quit()
            Throw
        End Try
        ' Excel is shown only after every cell is written.
        App.Visible = True

    End Sub

    ''' <summary>
    ''' Handles the row buttons of edit mode. Column 6 moves a line through Edit (unlock), Update
    ''' (write back) and Save (store a line not yet on the slip), and column 7 deletes.
    ''' </summary>
    Private Sub dgRecord_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecord.CellContentClick
        If e.ColumnIndex = 6 Then
            ' Edit leaves the stock number, issued quantity and remarks cells of this row
            ' editable, turns the row green and locks its Delete button during the edit.
            If dgRecord(e.ColumnIndex, e.RowIndex).Value = "Edit" Then
                Dim EditCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewButtonCell)
                EditCell.UseColumnTextForButtonValue = False
                EditCell.Value = "Update"

                Dim DelCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex + 1), DataGridViewButtonCell)
                DelCell.UseColumnTextForButtonValue = False
                DelCell.Value = "Delete"
                DelCell.ReadOnly = True

                dgRecord.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Green
                dgRecord.Rows(e.RowIndex).ReadOnly = False
                dgRecord.Rows(e.RowIndex).Cells(1).ReadOnly = True
                dgRecord.Rows(e.RowIndex).Cells(2).ReadOnly = True
                dgRecord.Rows(e.RowIndex).Cells(3).ReadOnly = True
                dgRecord.Rows(e.RowIndex).Cells(4).ReadOnly = False


            ElseIf dgRecord(e.ColumnIndex, e.RowIndex).Value = "Update" Then

                ' A negative balance, left by a refused quantity in CellEndEdit, keeps the row in
                ' its Update state.
                If Val(dgRecord(3, e.RowIndex).Value.ToString) < 0 Then
                    MsgBox("Row cannot be updated/saved because of a negative value in Balance QTY", MsgBoxStyle.Information, "Update Failed")
                Else
                    Dim EditCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewButtonCell)
                    EditCell.UseColumnTextForButtonValue = False
                    EditCell.Value = "Edit"

                    Dim DelCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex + 1), DataGridViewButtonCell)
                    DelCell.UseColumnTextForButtonValue = False
                    DelCell.Value = "Delete"


                    dgRecord.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.White
                    dgRecord.Rows(e.RowIndex).ReadOnly = True
                    ' The line is written with cell 0 (stock number), cell 4 (issued quantity),
                    ' cell 5 (remarks) and cell 3 (balance); a failure here is ignored silently,
                    ' while the row already shows as saved.
                    Dim strStock As String = dgRecord.Rows(e.RowIndex).Cells(0).Value
                    Dim stritem As String = dgRecord.Rows(e.RowIndex).Cells(5).Value
                    Dim strQTY As String = dgRecord.Rows(e.RowIndex).Cells(3).Value
                    Dim strRow = dgRecord.Rows(e.RowIndex).Cells(4).Value.ToString
                    Try
                        Stock.UpdateRIS(txtRIS.Text, DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture), strStock, Val(strRow), stritem, Val(strQTY), frmMain.lblUsername.Text)
                    Catch ex As Exception
                    End Try
                End If
            ElseIf dgRecord(e.ColumnIndex, e.RowIndex).Value = "Save" Then

                ' For a line not yet stored, rows painted red in CellEndEdit are refused;
                ' otherwise stock is lowered, the stock card line is saved and the button becomes
                ' Edit.
                Dim qty As Integer = dgRecord.Rows(e.RowIndex).Cells("clmQTY").Value
                Dim remarks As String = dgRecord.Rows(e.RowIndex).Cells("clmRemarks").Value
                Dim aqty As String = dgRecord.Rows(e.RowIndex).Cells("clmQuantity").Value
                Dim strFund As String = txtFund.Text.Trim
                Dim strOffice As String = cbOffice.Text.Trim
                Dim strPO As String = txtPO.Text.Trim
                Dim strSupplier As String = cbSupplier.Text.Trim
                Dim StrRIS As String = txtRIS.Text.Trim
                Dim Strdate = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Dim strRequested As String = txtRequested.Text.Trim
                Dim strReceived As String = txtReceived.Text.Trim
                If dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.Red Then
                    MsgBox("Cannot save issuance of the currrent item because no available quantity as of '" & Strdate & "'.", MsgBoxStyle.Information, "Saving Failed")
                    Exit Sub
                Else


                    Dim strStock As String = dgRecord.Rows(e.RowIndex).Cells("clmStockNo").Value
                    Dim stritem As Integer = e.RowIndex
                    Dim intendedRowCount As Integer = Val(aqty) - Val(qty)
                    Try
                        Issuance.SubtractStockRIS(strStock, qty)
                        Issuance.SaveRIS(strFund, strOffice, strPO, strSupplier, StrRIS, Strdate, strStock, qty, remarks, strRequested, strReceived, frmMain.lblUsername.Text)
                        MsgBox("Issuance of Stock No. '" & strStock & "' under RIS No. '" & StrRIS & "' has been recorded sucessfully.", MsgBoxStyle.Information, "Saving Success")
                        Dim DelCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewButtonCell)
                        DelCell.UseColumnTextForButtonValue = False
                        DelCell.Value = "Edit"
                        dgRecord.CurrentRow.DefaultCellStyle.BackColor = Color.White
                        dgRecord.Rows(e.RowIndex).ReadOnly = True
                    Catch ex As Exception
                        MsgBox("An error has occured. No record added under the RIS No. '" & StrRIS & "'.", MsgBoxStyle.Exclamation, "Saving Failed")
                    End Try
                End If
            End If

        ElseIf e.ColumnIndex = 7 Then
            ' Delete is refused while the row's Update is pending; a row whose button reads Save
            ' was never stored, so it is only removed from the grid.
            If dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = "Update" Then
                MsgBox("Record cannot be deleted while being edited. Please save changes before deleting.", MsgBoxStyle.Information, "Delete Failed")
            ElseIf dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex - 1).Value = "Save" Then
                dgRecord.Rows.Remove(dgRecord.Rows(e.RowIndex))
            Else
                ' A negative balance makes Delete do nothing.
                If Val(dgRecord.Rows(e.RowIndex).Cells(3).Value) < 0 Then

                Else

                    ' Needs a Yes; the stock number, the cell at index 5, the slip date and the
                    ' slip number are passed to Issuance.DeleteIssuance before the row leaves the
                    ' grid.
                    If MsgBox("Balance quantities of the stock card will be altered. Are you sure to delete the selected item?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Delete Record") = MsgBoxResult.Yes Then
                        Dim strStock As String = dgRecord.Rows(e.RowIndex).Cells(0).Value
                        Dim stritem As String = dgRecord.Rows(e.RowIndex).Cells(5).Value.ToString
                        Dim strRIS As String = txtRIS.Text.Trim
                        Dim Strdate = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                        Issuance.DeleteIssuance(strStock, stritem, Strdate, strRIS)
                        ' DeleteIssuance only returns the stock; the line itself leaves the slip here.
                        EditDatabase("Delete from tbl_stockcard where ris = @p0 and stock_no = @p1", strRIS, strStock)
                        dgRecord.Rows.Remove(dgRecord.Rows(e.RowIndex))
                        MsgBox("Issuance of Stock No. '" & strStock & "' has been deleted under the RIS No. '" & strRIS & "'.", MsgBoxStyle.Information, "Delete Success")
                    Else
                        MsgBox("Operation aborted. No record deleted", MsgBoxStyle.Information, "Delete Failed")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    ''' <summary>
    ''' A new slip's number follows its date; an opened slip keeps its number when the date changes.
    ''' </summary>
    Private Sub DTReceived_ValueChanged(sender As Object, e As EventArgs) Handles DTReceived.ValueChanged
        If Me.Text = "Edit Supply and Property Issuance" Then

        Else
            txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
        End If
    End Sub

    ''' <summary>
    ''' Choosing a fund rebuilds both combo column lists from every active item with a stock number,
    ''' in the same "items, description" form as at load; the lists are not narrowed by fund.
    ''' </summary>
    Private Sub txtFund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtFund.SelectedIndexChanged
        Dim q As DataTable
        q = LocalConnect("Select stock_no from tbl_items where is_deleted = 0 And stock_no <> ''")
        clmStockNo.Items.Clear()
        clmDesc.Items.Clear()
        For Each dr As DataRow In q.Rows
            clmStockNo.Items.AddRange(dr(0).ToString)
        Next
        Try
            Dim q1 As DataTable = LocalConnect("Select items, description from tbl_items where is_deleted = 0 and stock_no <> ''")
            For Each dr1 As DataRow In q1.Rows
                Dim dbtype = String.Concat(dr1(0).ToString)
                Dim dbtype2 = String.Concat(dr1(1).ToString)
                Dim dbTypeCombined = String.Format("{0}, {1}", dbtype, dbtype2)
                clmDesc.Items.AddRange(dbTypeCombined)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' In edit mode, a PO that differs from the one captured at drop-down needs confirmation; then
    ''' every saved line is returned and deleted and the grid is refilled from the new PO. On a new
    ''' slip, the header and grid follow the picked PO directly.
    ''' </summary>
    Private Sub txtPO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtPO.SelectedIndexChanged
        If Me.Text = "Edit Supply and Property Issuance" Then
            ' selectedPO is captured when the list drops down. Before the first drop-down on the
            ' open slip it is Nothing or "", so no prompt is shown.
            If txtPO.Text = selectedPO Or selectedPO = "" Then

            Else
                Dim msg As MsgBoxResult
                msg = MsgBox("Are you sure you want to change the PO number under this RIS number? Supplies and properties under this RIS number will be removed and replaced. Do you want to continue?", vbYesNo + vbCritical + vbQuestion, "Change PO number")
                If msg = MsgBoxResult.Yes Then
                    ' Each saved line is undone in two steps: DeleteIssuance with the cell at
                    ' index 4, then deletion of the stock card row. Count - 2 skips the new row.
                    For i As Integer = 0 To dgRecord.RowCount - 2
                        Dim strStock As String = dgRecord.Rows(i).Cells(0).Value
                        Dim stritem As String = dgRecord.Rows(i).Cells(4).Value.ToString
                        Dim strRIS As String = txtRIS.Text.Trim
                        Dim Strdate = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                        Issuance.DeleteIssuance(strStock, stritem, Strdate, strRIS)
                        EditDatabase("Delete from tbl_stockcard where ris = @p0 and stock_no = @p1", strRIS, strStock)
                    Next
                    ' SelectPOSupplier supplies the PO's supplier (1), fund (2), requester (3) and
                    ' office (4); with several rows, the last one wins.
                    For Each dr As DataRow In Stock.SelectPOSupplier(txtPO.Text, "").Rows
                        cbSupplier.Text = dr(1).ToString
                        txtFund.Text = dr(2).ToString
                        cbOffice.Text = dr(4).ToString
                        txtRequested.Text = dr(3).ToString
                    Next
                    dgRecord.Rows.Clear()
                    clmDesc.Items.Clear()
                    clmStockNo.Items.Clear()
                    cbSupplier.Enabled = False
                    txtFund.Enabled = False
                    cbOffice.Enabled = False
                    txtRequested.Enabled = False
                    ' ListStockPerPO rows become grid rows: stock number (0), column 4, a
                    ' description built from columns 1 and 2, then columns 5, 6 and 8. Values are
                    ' also added to their combo columns so the cells can show them.
                    For Each dr As DataRow In Stock.ListStockPerPO(txtPO.Text).Rows
                        clmStockNo.Items.AddRange(dr(0).ToString)
                        Dim dbtype = String.Concat(dr(1).ToString)
                        Dim dbtype2 = String.Concat(dr(2).ToString)
                        Dim dbTypeCombined = String.Format("{0}, {1}", dbtype, dbtype2)
                        Dim row1 As String = dr(0).ToString
                        Dim row2 As String = dr(4).ToString
                        Dim row3 As String = dr(5).ToString
                        Dim row4 As String = dr(6).ToString
                        Dim row7 As String = dr(8).ToString
                        clmDesc.Items.AddRange(dbTypeCombined)
                        dgRecord.Rows.Add(row1, row2, dbTypeCombined, row3, row4, row7)

                    Next
                    ' Lines with a balance below 1, including empty or non-numeric ones that Val
                    ' reads as 0, are painted red.
                    For intQTYCheck1 = 0 To dgRecord.Rows.Count - 2
                        Dim intQTYCheck2 As Integer = CInt(Val(dgRecord.Rows(intQTYCheck1).Cells(3).Value.ToString))
                        If intQTYCheck2 < 1 Then
                            dgRecord.Rows(intQTYCheck1).DefaultCellStyle.BackColor = Color.Red
                        End If
                    Next
                Else
                    ' Declining puts the old PO back; the selection change raises this handler
                    ' again, which then finds the text equal to selectedPO and shows no prompt.
                    txtPO.SelectedItem = selectedPO
                End If
            End If
        Else
            ' On a new slip, the header fields are filled from the PO and locked, so the slip
            ' follows its PO; the grid uses the same mapping as the edit branch.
            For Each dr As DataRow In Stock.SelectPOSupplier(txtPO.Text, "").Rows
                cbSupplier.Text = dr(1).ToString
                txtFund.Text = dr(2).ToString
                cbOffice.Text = dr(4).ToString
                txtRequested.Text = dr(3).ToString
            Next
            dgRecord.Rows.Clear()
            clmDesc.Items.Clear()
            clmStockNo.Items.Clear()
            cbSupplier.Enabled = False
            txtFund.Enabled = False
            cbOffice.Enabled = False
            txtRequested.Enabled = False
            For Each dr As DataRow In Stock.ListStockPerPO(txtPO.Text).Rows
                clmStockNo.Items.AddRange(dr(0).ToString)
                Dim dbtype = String.Concat(dr(1).ToString)
                Dim dbtype2 = String.Concat(dr(2).ToString)
                Dim dbTypeCombined = String.Format("{0}, {1}", dbtype, dbtype2)
                Dim row1 As String = dr(0).ToString
                Dim row2 As String = dr(4).ToString
                Dim row3 As String = dr(5).ToString
                Dim row4 As String = dr(6).ToString
                Dim row7 As String = dr(8).ToString
                clmDesc.Items.AddRange(dbTypeCombined)
                dgRecord.Rows.Add(row1, row2, dbTypeCombined, row3, row4, row7)

            Next
            For i = 0 To dgRecord.Rows.Count - 2
                Dim intQTYCheck As Integer = CInt(Val(dgRecord.Rows(i).Cells(3).Value.ToString))
                If intQTYCheck < 1 Then
                    dgRecord.Rows(i).DefaultCellStyle.BackColor = Color.Red
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' When the supplier has at least one PO row, the PO text held before the change is written
    ''' back into txtPO; with none, txtPO is left as it is.
    ''' </summary>
    Private Sub cbSupplier_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSupplier.SelectedIndexChanged
        Dim strPO = txtPO.Text
        For Each dr As DataRow In Stock.SelectPOSupplier("", cbSupplier.Text).Rows
            txtPO.Text = strPO
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' Once the Edit and Delete columns exist, starting an edit locks the row's Delete button and
    ''' makes it show its own value instead of the column text.
    ''' </summary>
    Private Sub dgRecord_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgRecord.CellBeginEdit
        If dgRecord.ColumnCount < 8 Then

        Else
            Dim DelCell As DataGridViewButtonCell = CType(dgRecord.Rows(e.RowIndex).Cells(7), DataGridViewButtonCell)
            DelCell.UseColumnTextForButtonValue = False
            DelCell.ReadOnly = True
        End If
    End Sub
    Private Sub btnSaveRIS_Click(sender As Object, e As EventArgs)

        If txtFund.Enabled = False Then

        Else

        End If
    End Sub

    ''' <summary>Adds the row-level Edit (column 6) and Delete (column 7) buttons of the edit mode.</summary>
    Private Sub AddRowButtons()
        For Each caption In {"Edit", "Delete"}
            ' Columns are named clmEdit and clmDelete, the names RemoveRowButtons and
            ' btnSave_Click remove them by; the column text is shown until a click gives a cell
            ' its own value.
            dgRecord.Columns.Add(New DataGridViewButtonColumn With {.UseColumnTextForButtonValue = True, .HeaderText = caption & " Values", .Text = caption, .Width = 100, .Name = "clm" & caption})
        Next
    End Sub

    ''' <summary>Takes the edit mode's row buttons and new row away, as a Cancel of the edit does.</summary>
    Public Sub RemoveRowButtons()
        ' Under Mono, a new row turned off while begun (the current row) stays begun, and the
        ' grid then takes the slip's last line as its new row. CancelEdit ends it first.
        dgRecord.CancelEdit()
        If dgRecord.ColumnCount > 6 Then
            dgRecord.Columns.Remove(dgRecord.Columns("clmDelete"))
            dgRecord.Columns.Remove(dgRecord.Columns("clmEdit"))
        End If
        dgRecord.AllowUserToAddRows = False
    End Sub

    ''' <summary>
    ''' Toggles edit mode on the opened slip, using txtRIS.Enabled as the state: enabled means a
    ''' locked view, so a click unlocks, and disabled means editing, so a click locks again. Users
    ''' whose role on the main form is Supply Officer or Client must first sign in through
    ''' frmAuthorization as Administrator or Supervisor.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If frmMain.TSRole.Text = "Supply Officer:" Or frmMain.TSRole.Text = "Client:" Then
            ' The dialog's fields are cleared so a role left from an earlier sign-in cannot pass
            ' the check.
            frmAuthorization.txtUsername.Text = ""
            frmAuthorization.txtPass.Text = ""
            frmAuthorization.lblRole.Text = ""
            frmAuthorization.ShowDialog()
            If frmAuthorization.lblRole.Text = "Administrator" Or frmAuthorization.lblRole.Text = "Supervisor" Then
                If Me.Text = "Edit Supply and Property Issuance" And txtRIS.Enabled = True Then
                    btnEdit.Image = My.Resources.Resources.Cancel_48px
                    Dim Str = "Select "
                    txtRIS.Enabled = False
                    txtFund.Enabled = True
                    txtPO.Enabled = True
                    txtReceived.Enabled = True
                    txtRequested.Enabled = True
                    cbOffice.Enabled = True
                    cbSupplier.Enabled = True
                    DTReceived.Enabled = True
                    dgRecord.Enabled = True
                    cbIssuedBy.Enabled = True
                    ' The Edit and Delete columns (6 and 7) are added once. More than 6 columns means
                    ' they are already present.
                    If dgRecord.ColumnCount > 6 Then

                    Else
                        AddRowButtons()
                    End If
                    ' The new row comes after the columns: under Mono, adding a column to an
                    ' AllCells grid that shows its new row throws.
                    dgRecord.AllowUserToAddRows = True
                Else
                    ' Cancel locks the header and grid again but does not reload them, so values
                    ' changed during the edit stay on screen.
                    btnEdit.Image = My.Resources.Resources.Edit_File_48px
                    txtRIS.Enabled = True
                    txtFund.Enabled = False
                    txtPO.Enabled = False
                    txtReceived.Enabled = False
                    txtRequested.Enabled = False
                    cbOffice.Enabled = False
                    cbSupplier.Enabled = False
                    DTReceived.Enabled = False
                    dgRecord.Enabled = False
                    cbIssuedBy.Enabled = False
                    RemoveRowButtons()
                End If
            Else
                MsgBox("Entered user account does not enough permission to continue the operation", MsgBoxStyle.Information, "Authorization Failed")
            End If
        Else
            ' Other roles skip the sign-in; here the test accepts any caption except the new-slip
            ' one.
            If Me.Text <> "Supply and Property Issuance" And txtRIS.Enabled = True Then
                btnEdit.Image = My.Resources.Resources.Cancel_48px
                Dim Str = "Select "
                txtRIS.Enabled = False
                txtFund.Enabled = True
                txtPO.Enabled = True
                txtReceived.Enabled = True
                txtRequested.Enabled = True
                cbOffice.Enabled = True
                cbSupplier.Enabled = True
                DTReceived.Enabled = True
                dgRecord.Enabled = True
                cbIssuedBy.Enabled = True
                If dgRecord.ColumnCount > 6 Then

                Else
                    AddRowButtons()
                End If
                dgRecord.AllowUserToAddRows = True
            Else
                btnEdit.Image = My.Resources.Resources.Edit_File_48px
                txtRIS.Enabled = True
                txtFund.Enabled = False
                txtPO.Enabled = False
                txtReceived.Enabled = False
                txtRequested.Enabled = False
                cbOffice.Enabled = False
                cbSupplier.Enabled = False
                DTReceived.Enabled = False
                dgRecord.Enabled = False
                cbIssuedBy.Enabled = False
                RemoveRowButtons()
            End If
        End If

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click


    End Sub

    Private Sub txtRIS_TextChanged(sender As Object, e As EventArgs) Handles txtRIS.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the RIS box looks the number up: a saved slip switches the form to edit mode and
    ''' loads it locked, while an unknown number changes nothing.
    ''' </summary>
    Private Sub txtRIS_LostFocus(sender As Object, e As EventArgs) Handles txtRIS.LostFocus
        Dim data1 As DataTable
        Dim data2 As DataTable

        data1 = Issuance.DisplayRIS(txtRIS.Text)

        If data1.Rows.Count > 0 Then
            ' The caption is set before DTReceived.Value changes below, so DTReceived_ValueChanged
            ' sees edit mode and keeps this number instead of generating a new one.
            Me.Text = "Edit Supply and Property Issuance"
            dgRecord.Rows.Clear()
            btnEdit.Visible = True
            ' Header fields come from fixed DisplayRIS columns, and with several rows the last one
            ' is shown; Convert.ToDateTime throws if column 9 is empty.
            For Each dr As DataRow In data1.Rows
                txtPO.Text = dr(7).ToString
                txtFund.Text = dr(8).ToString
                txtRequested.Text = dr(0).ToString
                cbOffice.Text = dr(1).ToString
                cbSupplier.Text = dr(6).ToString
                DTReceived.Value = Convert.ToDateTime(dr(9).ToString)
                txtReceived.Text = dr(5).ToString
                cbIssuedBy.Text = dr(4).ToString
            Next
            txtPO.Enabled = False
            txtFund.Enabled = False
            txtRequested.Enabled = False
            cbOffice.Enabled = False
            cbSupplier.Enabled = False
            DTReceived.Enabled = False
            txtReceived.Enabled = False
            cbIssuedBy.Enabled = False
            ' Lines come from ListStockPerRIS with the same column mapping as ListStockPerPO; the
            ' grid stays disabled until btnEdit.
            data2 = Stock.ListStockPerRIS(txtRIS.Text)
            For Each dr2 As DataRow In data2.Rows
                Dim row1 As String = dr2(0).ToString
                Dim row5 As String = dr2(4).ToString
                Dim row2 As String = dr2(1).ToString & ", " & dr2(2).ToString
                Dim row3 As String = dr2(5).ToString
                Dim row4 As String = dr2(6).ToString
                Dim row6 As String = dr2(8).ToString
                ' Loaded values join the combo lists so their cells can display them.
                clmStockNo.Items.AddRange(row1)
                clmDesc.Items.AddRange(row2)
                dgRecord.Rows.Add(row1, row5, row2, row3, row4, row6)
            Next
            dgRecord.Enabled = False
        End If
    End Sub

    Private Sub txtPO_DropDown(sender As Object, e As EventArgs) Handles txtPO.DropDown
        ' Captures the PO shown before the user picks, so txtPO_SelectedIndexChanged can tell a
        ' real change from picking the same PO again.
        selectedPO = txtPO.Text
    End Sub

    Private Sub dgProperty_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProperty.CellContentClick

    End Sub
End Class
