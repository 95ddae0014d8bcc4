Imports System.Globalization

''' <summary>
''' Supply and Property Issuance. A new issuance takes a PO: its supplies go to the RIS grid with
''' their balances, its properties to the ICS grid (under 15,000) or the PAR grid. With the Text
''' "Edit Issuance Details" frmSummaryRIS has already filled the form with a saved RIS.
''' Grid columns: dgRecord 0 Remove, 1 stock no., 2 unit, 3 description, 4 balance, 5 QTY,
''' 6 remarks; dgPAR 0 Remove, 1 QTY, 2 unit, 3 property, 4 description, 5 property no.,
''' 6 unit cost, 7 total cost; dgICS the same plus 8 estimated useful life.
''' </summary>
Public Class frmIssuance
    Dim Issuance As New clsIssuance
    Dim Stock As New clsStock
    Dim Employee As New clsEmployee
    Dim Users As New clsUsers
    Dim PropertyDetails As New clsProperty
    Dim PO As New clsPO
    ''' <summary>
    ''' Load and the handlers all compare Me.Text with this title, so the caller must set Text
    ''' before showing the form.
    ''' </summary>
    Const EditTitle As String = "Edit Issuance Details"

    Private Sub frmIssuance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTReceived.Format = DateTimePickerFormat.Custom
        DTReceived.CustomFormat = "yyyy-MM-dd hh:mm tt"
        ' Every employee can be the receiver. In edit mode the requester list is not filled, and
        ' txtRequested keeps what was already loaded into it.
        For Each dr As DataRow In Employee.EmployeeList.Rows
            cbReceived.Items.Add(dr(0).ToString)
            If Me.Text <> EditTitle Then txtRequested.Items.Add(dr(0).ToString)
        Next
        If Me.Text = EditTitle Then
            ' The stock card lines keep the date of the RIS, so it is not changed here.
            DTReceived.Enabled = False
            ' In edit mode the office, issuer and PO lists and the new RIS number are all skipped,
            ' because the form already holds the saved RIS.
            Exit Sub
        End If
        For Each dr As DataRow In LocalConnect("Select distinct office from tbl_office where is_deleted = 0").Rows
            txtOffice.Items.Add(dr(0).ToString)
        Next
        For Each dr As DataRow In Users.DisplayUsers.Rows
            cbIssuedBy.Items.Add(dr(0).ToString)
        Next
        ' The logged-in user shown on frmMain is the default issuer.
        cbIssuedBy.Text = frmMain.lblUsername.Text
        ListPO()
        ' The RIS number depends on the date, so it is drawn after the picker is set up.
        ' DTReceived_ValueChanged redraws it whenever the date changes.
        txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
    End Sub

    Private Sub ListPO()
        cbPO.Items.Clear()
        For Each dr As DataRow In PO.ListAllPONum.Rows
            ' ListAllPONum can return a PO number more than once; Contains keeps one entry per
            ' number.
            If Not cbPO.Items.Contains(dr(0).ToString) Then cbPO.Items.Add(dr(0).ToString)
        Next
    End Sub

    ''' <summary>A combo cell's value must be one of its column's Items.</summary>
    Private Sub AddItem(Column As DataGridViewComboBoxColumn, Value As String)
        If Not Column.Items.Contains(Value) Then Column.Items.Add(Value)
    End Sub

    Private Sub cbPO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPO.SelectedIndexChanged
        ' Ignored in edit mode, so choosing a PO cannot overwrite the saved RIS. Also ignored for
        ' an empty selection.
        If Me.Text = EditTitle Or cbPO.Text = "" Then Exit Sub
        ' If several rows come back, the supplier, fund, requester and office of the last row are
        ' the ones kept.
        For Each dr As DataRow In Stock.SelectPOSupplier(cbPO.Text, "").Rows
            txtSupplier.Text = dr(1).ToString
            txtFund.Text = dr(2).ToString
            txtRequested.Text = dr(3).ToString
            txtOffice.Text = dr(4).ToString
        Next
        ' All three grids are rebuilt from scratch for the chosen PO.
        dgRecord.Rows.Clear()
        dgPAR.Rows.Clear()
        dgICS.Rows.Clear()
        ' Properties of the PO not yet issued: 15,000 and above on a PAR, below on an ICS.
        Dim Properties As New List(Of String)
        For Each dr As DataRow In Issuance.ListPropertyUnderRIS(txtRIS.Text, True, cbPO.Text).Rows
            Dim Desc As String = dr(3).ToString & ", " & dr(4).ToString
            AddItem(clmPARPPE, dr(2).ToString)
            AddItem(clmPARDesc, Desc)
            AddItem(clmPARProNo, dr(0).ToString)
            ' The unit cost dr(9) fills both the unit-cost and the total-cost cells.
            dgPAR.Rows.Add("Remove", dr(6).ToString, dr(1).ToString, dr(2).ToString, Desc, dr(0).ToString, dr(9).ToString, dr(9).ToString)
            Properties.Add(dr(0).ToString)
        Next
        For Each dr As DataRow In Issuance.ListPropertyUnderRIS(txtRIS.Text, False, cbPO.Text).Rows
            dgICS.Rows.Add("Remove", dr(6).ToString, dr(1).ToString, dr(2).ToString, dr(3).ToString & ", " & dr(4).ToString, dr(0).ToString, dr(9).ToString, dr(9).ToString, dr(11).ToString)
            Properties.Add(dr(0).ToString)
        Next
        ' The supplies of the PO, with the available quantity of each.
        For Each dr As DataRow In Stock.ListStockPerPO(cbPO.Text).Rows
            ' A stock number that is also one of the properties just listed is left out, so an
            ' item is not offered both as a supply and as a property.
            If Properties.Contains(dr(0).ToString) Then Continue For
            Dim Desc As String = dr(1).ToString & ", " & dr(2).ToString
            AddItem(clmStockNo, dr(0).ToString)
            AddItem(clmDesc, Desc)
            ' Rows.Add returns the new row's index, which is used to colour that row.
            Dim i As Integer = dgRecord.Rows.Add("Remove", dr(0).ToString, dr(4).ToString, Desc, dr(5).ToString, "", "")
            ' Val reads the leading number of the balance, so "0" or an empty value gives 0. Such
            ' a row turns red to show nothing is available.
            If Val(dr(5).ToString) < 1 Then dgRecord.Rows(i).DefaultCellStyle.BackColor = Color.Red
        Next
    End Sub

    Private Sub DTReceived_ValueChanged(sender As Object, e As EventArgs) Handles DTReceived.ValueChanged
        If Me.Text <> EditTitle Then
            ' The RIS and PAR numbers both embed the date, so both are redrawn. In edit mode they
            ' stay as saved.
            txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
            ShowPARNo()
        End If
    End Sub

    Private Sub cbReceived_TextChanged(sender As Object, e As EventArgs) Handles cbReceived.TextChanged
        ' The PAR number carries the receiver's initials, so it follows each change to the name.
        If Me.Text <> EditTitle Then ShowPARNo()
    End Sub

    ''' <summary>A PAR or ICS number: the prefix, the date and the receiver's initials (as frmPropertyTransfer numbers them).</summary>
    Private Function NewPARNo(Prefix As String) As String
        Dim Initials As String = ""
        For Each Name As String In cbReceived.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            ' Each space-separated word of the receiver's name gives its first character, so a
            ' three-word name gives three initials.
            Initials &= Name(0)
        Next
        Return Prefix & Issuance.StrPARNo(DTReceived.Value, Initials)
    End Function

    Private Sub ShowPARNo()
        ' Stays blank until a receiver is entered. Only the PAR- number is shown; ICS- numbers are
        ' drawn at save.
        txtPAR.Text = If(cbReceived.Text.Trim = "", "", NewPARNo("PAR-"))
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecord.CellContentClick, dgPAR.CellContentClick, dgICS.CellContentClick
        ' Column 0 is Remove in all three grids, so one handler serves them. RowIndex -1 is the
        ' header row and is ignored.
        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
            CType(sender, DataGridView).Rows.RemoveAt(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' The stock on hand of a supply; no row for a property, which frmSummaryRIS also lists in dgRecord.
    ''' </summary>
    Private Function OnHand(Row As DataGridViewRow) As DataTable
        ' stock_no <> '' keeps an empty stock number from matching, and is_deleted = 0 skips
        ' removed items. limit 1 takes a single row if the stock number repeats.
        Return LocalConnect("Select qty from tbl_items where stock_no = @p0 and stock_no <> '' and is_deleted = 0 limit 1", Row.Cells("clmStockNo").Value.ToString)
    End Function

    ''' <summary>True when the row's QTY is more than the stock on hand plus what this RIS already issued of it.</summary>
    Private Function OverBalance(Row As DataGridViewRow) As Boolean
        ' A property row finds no stock and is never reported as over balance.
        Dim Stock As DataTable = OnHand(Row)
        If Stock.Rows.Count = 0 Then Return False
        Dim Issued As DataTable = LocalConnect("Select qty from tbl_stockcard where ris = @p0 and stock_no = @p1", txtRIS.Text, Row.Cells("clmStockNo").Value.ToString)
        Dim Available As Integer = Val(Stock.Rows(0)(0).ToString)
        ' Quantity this RIS already issued was subtracted from stock when it was saved, so it is
        ' added back. For example, 5 on hand and 3 already issued give 8 available; a QTY of 9 is
        ' over balance, 8 is not.
        If Issued.Rows.Count > 0 Then Available += Val(Issued.Rows(0)(0).ToString)
        ' & "" turns an empty cell's Nothing into "", which Val reads as 0.
        Return Val(Row.Cells("clmQTY").Value & "") > Available
    End Function

    Private Sub dgRecord_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgRecord.CellEndEdit
        ' Only edits to the QTY column are checked. An excessive quantity is cleared rather than
        ' capped.
        If e.ColumnIndex = clmQTY.Index AndAlso OverBalance(dgRecord.Rows(e.RowIndex)) Then
            MsgBox("Value not valid. Entered value will result negative value in available quantity.", MsgBoxStyle.Information, "Information")
            dgRecord.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = ""
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim StrRIS As String = txtRIS.Text.Trim
        ' The date is written in a fixed 24-hour form using the invariant culture. This keeps it
        ' independent of the picker's display format and the machine's locale.
        Dim StrDate As String = DTReceived.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim User As String = frmMain.lblUsername.Text
        ' Property rows always count as lines, supply rows only when QTY is above 0. A form with
        ' no lines is treated as incomplete.
        Dim Lines As Integer = dgPAR.RowCount + dgICS.RowCount
        For Each row As DataGridViewRow In dgRecord.Rows
            If Val(row.Cells("clmQTY").Value & "") > 0 Then Lines += 1
        Next
        Dim Incomplete As Boolean = cbPO.Text.Trim = "" Or txtRequested.Text.Trim = "" Or txtOffice.Text.Trim = "" _
            Or cbReceived.Text.Trim = "" Or cbIssuedBy.Text.Trim = "" Or StrRIS = "" Or Lines = 0
        For Each row As DataGridViewRow In dgICS.Rows
            ' Every ICS row needs an estimated useful life.
            If (row.Cells("clmICSLife").Value & "").Trim = "" Then Incomplete = True
        Next
        If Incomplete Then
            MsgBox("Please fill up the form properly before saving it.", MsgBoxStyle.Exclamation, "Save Failed")
            Exit Sub
        End If
        ' Stock is read again for every row before anything is written, because it can change
        ' after a cell was edited.
        For Each row As DataGridViewRow In dgRecord.Rows
            If OverBalance(row) Then
                MsgBox("Value not valid. Entered value will result negative value in available quantity.", MsgBoxStyle.Information, "Information")
                Exit Sub
            End If
        Next

        ' Lines of this RIS already saved (none for a new issuance).
        Dim SavedStock As New Dictionary(Of String, String)
        ' Keyed by stock number. For a new issuance the dictionary is empty, so every row takes
        ' the insert path below.
        For Each dr As DataRow In LocalConnect("Select stock_no, qty from tbl_stockcard where ris = @p0", StrRIS).Rows
            SavedStock(dr(0).ToString) = dr(1).ToString
        Next
        Dim SavedProperty As New Dictionary(Of String, String)
        ' Only transfers with no PTR number yet are this issuance's own lines. The value kept is
        ' the PAR or ICS number each property was saved under.
        For Each dr As DataRow In LocalConnect("Select property_no, par_no from tbl_transfer where ris_no = @p0 and ptr_no is null", StrRIS).Rows
            SavedProperty(dr(0).ToString) = dr(1).ToString
        Next

        ' The header is updated for an edit, or inserted for a new RIS, before any line is
        ' written.
        If Me.Text = EditTitle Then
            Stock.UpdateRISDetails(txtFund.Text, cbPO.Text, StrRIS, StrDate, txtRequested.Text, txtOffice.Text, cbIssuedBy.Text, cbReceived.Text, txtSupplier.Text, User)
        Else
            EditDatabase("Insert into tbl_ris (ris_no, po, date, office, issued_by, received_by, last_edit_by) Values (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                         StrRIS, cbPO.Text, StrDate, txtOffice.Text, cbIssuedBy.Text, cbReceived.Text, User)
        End If

        Dim Kept As New List(Of String)
        For Each row As DataGridViewRow In dgRecord.Rows
            ' Rows without a stock row, such as the properties frmSummaryRIS lists in dgRecord,
            ' are skipped here.
            If OnHand(row).Rows.Count = 0 Then Continue For
            Dim StockNo As String = row.Cells("clmStockNo").Value.ToString
            Dim Qty As Integer = Val(row.Cells("clmQTY").Value & "")
            Dim Remarks As String = row.Cells("clmRemarks").Value & ""
            Kept.Add(StockNo)
            ' A line already on the stock card is updated with the new quantity, even when that is
            ' 0. A new line is written only with a positive quantity, and stock is reduced before
            ' its stock card line is saved.
            If SavedStock.ContainsKey(StockNo) Then
                Stock.UpdateRIS(StrRIS, StrDate, StockNo, Qty, Remarks, Val(row.Cells("clmQuantity").Value & ""), User)
            ElseIf Qty > 0 Then
                Issuance.SubtractStockRIS(StockNo, Qty)
                Issuance.SaveRIS(txtFund.Text, txtOffice.Text, cbPO.Text, txtSupplier.Text, StrRIS, StrDate, StockNo, Qty, Remarks, txtRequested.Text, cbReceived.Text, User)
            End If
        Next
        ' These are saved lines whose rows were removed from the grid. DeleteIssuance is given the
        ' quantity that was saved, and then the stock card line is deleted.
        For Each StockNo As String In SavedStock.Keys
            If Not Kept.Contains(StockNo) Then
                Issuance.DeleteIssuance(StockNo, SavedStock(StockNo), StrDate, StrRIS)
                EditDatabase("Delete from tbl_stockcard where ris = @p0 and stock_no = @p1", StrRIS, StockNo)
            End If
        Next

        ' Kept is reused, now for property numbers.
        Kept.Clear()
        For Each Grid As DataGridView In {dgPAR, dgICS}
            ' Properties not yet issued share one new number per grid; PAR rows keep the RIS's PAR.
            Dim PARNo As String = If(Grid Is dgPAR AndAlso Me.Text = EditTitle, txtPAR.Text, "")
            For Each row As DataGridViewRow In Grid.Rows
                Dim PropertyNo As String = row.Cells(5).Value.ToString
                Dim Qty As String = row.Cells(1).Value & ""
                Dim Total As String = row.Cells(7).Value & ""
                Kept.Add(PropertyNo)
                If SavedProperty.ContainsKey(PropertyNo) Then
                    ' An already-issued property keeps the PAR or ICS number it was saved under.
                    PropertyDetails.UpdatePARICS(SavedProperty(PropertyNo), PropertyNo, StrDate, cbReceived.Text, txtOffice.Text, cbIssuedBy.Text, Total, Val(Qty).ToString, User)
                Else
                    ' A number is drawn once per grid, at the first new row, and shared by the
                    ' rest. A new issuance with two PAR rows and one ICS row saves both PAR rows
                    ' under one PAR- number and the ICS row under one ICS- number.
                    If PARNo = "" Then PARNo = NewPARNo(If(Grid Is dgPAR, "PAR-", "ICS-"))
                    ' Only ICS rows carry an estimated useful life.
                    Dim Life As String = If(Grid Is dgICS, row.Cells(8).Value & "", "")
                    PropertyDetails.SavePAR(txtFund.Text, PropertyNo, cbReceived.Text, StrDate, Val(Total), Val(Qty), txtOffice.Text, PARNo, Life, User, StrRIS)
                End If
            Next
        Next
        For Each PropertyNo As String In SavedProperty.Keys
            ' A property dropped from the grids loses its PAR number and its transfer line for
            ' this RIS.
            If Not Kept.Contains(PropertyNo) Then
                EditDatabase("Update tbl_property set par_no = null where property_no = @p0", PropertyNo)
                EditDatabase("Delete from tbl_transfer where ris_no = @p0 and property_no = @p1 and ptr_no is null", StrRIS, PropertyNo)
            End If
        Next

        ' An edit closes the form. A new issuance instead clears the form for the next one,
        ' keeping the issuer.
        If Me.Text = EditTitle Then
            MsgBox("Issuance details successfully updated.", MsgBoxStyle.Information, "Edit Issuance Details")
            Me.Close()
            Exit Sub
        End If
        MsgBox("Items successfully saved under RIS No. " & StrRIS & ".", MsgBoxStyle.Information, "Supply and Property Issuance")
        dgRecord.Rows.Clear()
        dgPAR.Rows.Clear()
        dgICS.Rows.Clear()
        cbPO.Text = ""
        txtSupplier.Text = ""
        txtFund.Text = ""
        txtRequested.Text = ""
        txtOffice.Text = ""
        cbReceived.Text = ""
        ' The PO list is reloaded after saving.
        ListPO()
        ' Setting the date fires DTReceived_ValueChanged only if the value actually changes, so
        ' the RIS number is drawn again on the next line.
        DTReceived.Value = Now
        txtRIS.Text = Issuance.NewRIS(DTReceived.Value)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
