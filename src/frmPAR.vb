''' <summary>
''' Builds and edits a property acknowledgement receipt or inventory custodian slip, and picks its
''' mode from the form's caption. "ICS Details" and "PAR Details" edit the record whose code is
''' already in txtCode, while any other caption creates a new one. On load, the combo lists come
''' from clsProperty, clsEmployee and clsUsers, along with the grid rows when a code is present.
''' During editing, CellEndEdit fills each row from the chosen PPE, description or property number
''' and keeps all rows on the one fund cluster held in txtFund. In create mode, txtCode is rebuilt
''' from the issue date and the receiver's initials whenever either changes. Saving either updates
''' the filled rows under the existing code or writes the rows under one new code, then clears the
''' inputs.
''' </summary>
Public Class frmPAR

    Dim PropertyDetails As New clsProperty
    Dim Employee As New clsEmployee
    Dim Issuance As New clsIssuance
    Dim Users As New clsUsers
    ''' <summary>
    ''' Set by the caller before Load runs; a non-empty value is written into the last grid row,
    ''' which is then filled from that property's details.
    ''' </summary>
    Public StrProNumber As String = ""
    Public StrPARNumber As String

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The signed-in user name is read from the main form's label and recorded with each
        ' update.
        Dim UsersN As String = frmMain.lblUsername.Text

        ' Edit mode: rows are updated under the existing code in txtCode, and no new code is
        ' generated.
        If Me.Text = "ICS Details" Or Me.Text = "PAR Details" Then
            Dim rows As Integer
            For rows = 0 To dgProperty.RowCount - 1
                Dim ProNum As String = dgProperty.Rows(rows).Cells(4).Value
                Dim Desc As String = dgProperty.Rows(rows).Cells(3).Value
                Dim PPE As String = dgProperty.Rows(rows).Cells(2).Value
                ' The invariant culture keeps the date text in year-month-day form whatever the
                ' machine's regional settings.
                Dim DateIss As String = dtDes.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                Dim total As String = dgProperty.Rows(rows).Cells("clmTotal").Value
                Dim QTY As String = dgProperty.Rows(rows).Cells("clmQTY").Value
                ' Rows with an empty property number are skipped here, whereas create mode stops
                ' at the first one.
                If ProNum = "" Then
                Else
                    PropertyDetails.UpdatePARICS(txtCode.Text, ProNum, DateIss, cbRecName.Text, cbRecDes.Text, cbIssName.Text, total, QTY, UsersN)
                End If
            Next
            Call MsgBox("ICS details successfully updated", vbInformation, "Edit Details")
        Else
            ' Create mode builds the receiver's initials for the new code. Split with no arguments
            ' breaks on white space, so "First Middle Last" gives FML, and an empty name leaves
            ' the initials empty.
            Dim ResNam() As String = cbRecName.Text.Split()
            Dim DateIss As String = dtDes.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
            ' Although Static, the value is reset on the next line, so initials from an earlier
            ' save never carry over.
            Static Firstname As String = ""
            Firstname = ""
            If ResNam(0) = "" Then
            Else
                For Each Str As String In ResNam
                    If Str <> "" Then Firstname = Firstname & Str(0)
                Next
            End If
            ' An ICS row missing its estimate is caught before any row is saved.
            If Me.Text = "Inventory Custodian Slip" Then
                For Each dgRow As DataGridViewRow In dgProperty.Rows
                    ' The check ends at the first row with no property number, so only rows that
                    ' will be saved must have an estimate.
                    If dgRow.Cells(4).Value = "" Then
                        Exit For
                    ElseIf dgRow.Cells("clmEstimate").Value = "" Then
                        Call MsgBox("Please fill-up the form properly", vbExclamation, "Unable To save")
                        Exit Sub
                    End If
                Next
            End If
            ' The code is generated once for the whole save, so every saved row shares the same
            ' receipt number.
            Dim ITRN As String = Issuance.StrPARNo(DateIss, Firstname)
            Dim rows As Integer
            For rows = 0 To dgProperty.RowCount - 1
                ' Saving stops at the first row with an empty property number, so rows after a
                ' blank one are not saved.
                If dgProperty.Rows(rows).Cells(4).Value = "" Then
                    Exit For
                Else
                    Dim ProNum As String = dgProperty.Rows(rows).Cells(4).Value
                    Dim Desc As String = dgProperty.Rows(rows).Cells(3).Value
                    Dim PPE As String = dgProperty.Rows(rows).Cells(2).Value
                    Dim total As String = dgProperty.Rows(rows).Cells("clmTotal").Value
                    Dim QTY As String = dgProperty.Rows(rows).Cells("clmQTY").Value
                    Dim Estimate As String = dgProperty.Rows(rows).Cells("clmEstimate").Value
                    Dim UsersNP As String = frmMain.lblUsername.Text


                    ' Total and quantity pass through Val, so text that does not begin with a
                    ' number is saved as 0.
                    PropertyDetails.SavePAR(txtFund.Text, ProNum,
                                            cbRecName.Text, DateIss, Val(total), Val(QTY),
                                            cbRecDes.Text, ITRN, Estimate, UsersNP, "")

                End If
            Next
            Call MsgBox("New Property Acknowledgement Receipt saved under Mr./Ms./Mrs. " & cbRecName.Text & ".", vbInformation, "PAR Form")

            ' The grid and header fields are cleared for the next entry; txtCode is not cleared
            ' here.
            dgProperty.Rows.Clear()
            txtFund.Text = ""
            txtIssDes.Text = ""
            cbIssName.Text = ""
            cbRecDes.Text = ""
            cbRecName.Text = ""
        End If
    End Sub

    Private Sub frmPAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        dgProperty.Rows.Clear()
        ToolTip1.SetToolTip(btnClose, "Close Form")
        ToolTip1.SetToolTip(btnSave, "Save")
        ' Column 7 is shown only under the two slip captions.
        If Me.Text = "Inventory Custodian Slip" Or Me.Text = "ICS Details" Then
            dgProperty.Columns(7).Visible = True
        Else
            dgProperty.Columns(7).Visible = False
        End If

        ' All lookup tables are fetched up front, and each branch below uses only some of them.
        Dim dtProNotOnPAR As DataTable = PropertyDetails.ListPropertyNoOnPAR(Me.Text)
        Dim dtEmployeeList As DataTable = Employee.EmployeeList("")
        Dim dtProItems As DataTable = PropertyDetails.ListPropertyItemsOnPAR
        Dim dtUsers As DataTable = Users.DisplayUsers

        Dim dtPPE As DataTable = PropertyDetails.ListPPE(Me.Text)
        Dim dtPPEI As DataTable = PropertyDetails.ListPPEForIssuance

        ' An empty code means a new record: property numbers come from items available for
        ' issuance and issuer names from the users table. An existing record draws both name lists
        ' from employees instead.
        If txtCode.Text = "" Then

            clmPropertyNo.Items.Clear()
            clmDesc.Items.Clear()
            cbIssName.Items.Clear()
            cbRecName.Items.Clear()
            clmPPE.Items.Clear()
            For Each row As DataRow In dtPPEI.Rows
                clmPropertyNo.Items.Add(row(0))
            Next
            For Each row As DataRow In dtPPE.Rows
                clmPPE.Items.Add(row(0))

            Next
            For Each row As DataRow In dtEmployeeList.Rows
                cbRecName.Items.Add(row(1))
            Next
            For Each row As DataRow In dtUsers.Rows
                cbIssName.Items.Add(row(0))
            Next
        Else
            clmPropertyNo.Items.Clear()
            clmDesc.Items.Clear()
            cbIssName.Items.Clear()
            cbRecName.Items.Clear()
            clmPPE.Items.Clear()

            For Each row As DataRow In dtProNotOnPAR.Rows
                clmPropertyNo.Items.Add(row(0))
                clmDesc.Items.Add(row(2))
            Next
            For Each row As DataRow In dtProItems.Rows
                clmPPE.Items.Add(row(0))
            Next
            For Each row As DataRow In dtEmployeeList.Rows
                cbRecName.Items.Add(row(1))
                cbIssName.Items.Add(row(1))
            Next


            ' Each stored value is also added to its combo column's items, because a combo box
            ' cell only accepts values in its item list. The header fields are overwritten by
            ' every row and end with the last row's values. cbRecDes is set after cbRecName, so
            ' the stored designation replaces any the receiver handler fills in.
            For Each row As DataRow In PropertyDetails.SearchPAR(txtCode.Text).Rows
                Dim XI As Integer
                Dim RowCount As Integer = dgProperty.RowCount
                XI = 1 + XI
                Dim QTY As String = row(0).ToString
                Dim Unit As String = row(1).ToString
                Dim PPE As String = row(2).ToString
                Dim Des As String = row(3).ToString
                Dim PropertyNumb As String = row(4).ToString
                Dim Serial As String = row(6).ToString
                Dim Totalp As String = row(7).ToString
                Dim state As String = row(8).ToString
                Dim DateIss As Date = Convert.ToDateTime(row(12).ToString)
                clmPropertyNo.Items.Add(PropertyNumb)
                clmDesc.Items.Add(Des)
                clmPPE.Items.Add(PPE)
                cbRecName.Text = row(10)
                cbRecDes.Text = row(9)
                cbIssName.Text = row(11).ToString
                dtDes.Value = DateIss
                ' Only rows whose serial value is below 15000 get the state cell. Val gives 0 for
                ' a blank serial, so such rows do get it.
                If Val(Serial) < 15000 Then
                    dgProperty.Rows.Add(QTY, Unit, PPE, Des, PropertyNumb, Serial, Totalp, state)
                Else
                    dgProperty.Rows.Add(QTY, Unit, PPE, Des, PropertyNumb, Serial, Totalp)
                End If

            Next
        End If

        ' Uses the same column positions as a property-number edit in CellEndEdit.
        If StrProNumber = "" Then
        Else
            dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmPropertyNo").Value = StrProNumber
            Dim dtPAR As DataTable = PropertyDetails.DisplayItemProperty(StrProNumber, "", "")
            For Each row As DataRow In dtPAR.Rows
                Dim Item_Code As String = row(0)
                Dim Descriptio As String = row(1)
                ' The description goes into the cell's own items before the value is set, so the
                ' combo cell accepts it.
                Dim ComboB As DataGridViewComboBoxCell = dgProperty.Rows(dgProperty.RowCount - 1).Cells(3)
                ComboB.Items.Add(row(1))
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmQTY").Value = row(5)
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmUnit").Value = row(2)
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmPPE").Value = row(0)
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmDesc").Value = row(1)
                ' The amount is the total cost, as in the lookup by description, so the unit price is
                ' amount over quantity: 1000 over 4 gives 250.
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmUnitPrice").Value = Val(row(6)) / Val(row(5))
                dgProperty.Rows(dgProperty.RowCount - 1).Cells("clmTotal").Value = row(6)
            Next
        End If
    End Sub

    Private Sub dgProperty_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgProperty.CellContentClick

    End Sub

    Private Sub dgProperty_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgProperty.CellEndEdit
        ' Which of these three cells drives the lookup depends on the edited column: 2 for PPE, 3
        ' for description and 4 for property number.
        Dim ProNum As String = dgProperty.Rows(e.RowIndex).Cells(4).Value
        Dim Desc As String = dgProperty.Rows(e.RowIndex).Cells(3).Value
        Dim PPE As String = dgProperty.Rows(e.RowIndex).Cells(2).Value
        If e.ColumnIndex = 2 Then

            ' Changing the PPE empties the description and reloads its choices. The value is
            ' cleared before the items, so the cell never holds a value missing from its list.
            Dim dgdtDesc As DataTable = PropertyDetails.ListDetail(PPE, "")
            Dim cb As DataGridViewComboBoxCell = dgProperty.CurrentRow.Cells(3)
            cb.ReadOnly = False
            dgProperty.CurrentRow.Cells(3).Value = ""
            cb.Items.Clear()
            For Each row As DataRow In dgdtDesc.Rows
                cb.Items.Add(row(0))
            Next
        ElseIf e.ColumnIndex = 4 Then

            ' If any other row already holds the chosen property number, the choice is rejected
            ' and the cell is restored from the grid's Tag.
            Dim ListDetailSearch As DataTable = PropertyDetails.DisplayItemProperty(ProNum, "", "")
            For Each row As DataRow In ListDetailSearch.Rows
                For i As Integer = 0 To dgProperty.RowCount - 1
                    If e.RowIndex = i Then
                        Continue For
                    End If

                    If dgProperty.Rows(i).Cells("clmPropertyNo").Value = ProNum Then
                        Call MsgBox("Item already selected. Please select other item.", vbInformation, "Cannot Select Item")
                        dgProperty.CurrentRow.Cells("clmPropertyNo").Value = dgProperty.Tag
                        Exit Sub
                    End If
                Next

                If txtFund.Text = "" Then

                Else
                    ' row(3) is the property's fund cluster. Once a fund is set and the grid has
                    ' more than two rows, a different cluster is rejected; the first item is not
                    ' checked and sets txtFund below.
                    If txtFund.Text <> row(3) And txtFund.Text <> "" And dgProperty.Rows.Count > 2 Then
                        Call MsgBox("Item select does not same fund cluster as the item/s above. Please select other product with same fund cluster or remove previously selected item/s.", vbInformation, "Cannot Select Item")

                        Exit Sub
                    End If
                End If

                ' Add the selected item's description to the dropdown choices on the datagridview
                Dim ComboB As DataGridViewComboBoxCell = dgProperty.CurrentRow.Cells(3)
                Dim Item_Code As String = row(0)
                Dim Description As String = row(1)
                ComboB.Items.Add(row(1))
                dgProperty.CurrentRow.Cells("clmQTY").Value = row(5)
                dgProperty.CurrentRow.Cells("clmUnit").Value = row(2)
                dgProperty.CurrentRow.Cells("clmPPE").Value = row(0)
                dgProperty.CurrentRow.Cells("clmDesc").Value = row(1)
                ' Val returns Double, so a quantity of 0 yields Infinity or NaN rather than an
                ' error.
                dgProperty.CurrentRow.Cells("clmUnitPrice").Value = Val(row(6)) / Val(row(5))
                dgProperty.CurrentRow.Cells("clmTotal").Value = row(6)
                ' Later rows are checked against this cluster.
                txtFund.Text = row(3)

            Next
        ElseIf e.ColumnIndex = 3 Then
            ' In this result the property number is column 0, unit 3, fund 4, quantity 6 and total
            ' 7.
            Dim ListItemsSearch As DataTable = PropertyDetails.DisplayItemProperty("", Desc, PPE)
            Dim ListedCount As Integer = 0
            For Each row As DataRow In ListItemsSearch.Rows

                ' With no fund set and fewer than two grid rows, each unit is passed over without
                ' being written.
                If txtFund.Text = "" And dgProperty.RowCount < 2 Then
                Else

                    If txtFund.Text <> row(4) And txtFund.Text <> "" And dgProperty.Rows.Count > 2 Then
                        Call MsgBox("Item select does not same fund cluster as the item/s above. Please select other product with same fund cluster or remove previously selected item/s.", vbInformation, "Cannot Select Item")

                        Exit Sub
                    End If
                    ' The loop stops one short of the end so the trailing new row is not compared. A
                    ' unit already on another row is passed over, so a free unit is taken.
                    Dim Listed As Boolean = False
                    For i As Integer = 0 To dgProperty.RowCount - 2
                        If e.RowIndex = i Then
                            Continue For
                        End If

                        If dgProperty.Rows(i).Cells("clmPropertyNo").Value = row(0).ToString Then Listed = True
                    Next
                    If Listed Then
                        ListedCount += 1
                        Continue For
                    End If

                    ' Nothing exits after a free unit is written, so each later free unit
                    ' overwrites it. With units A, B and C where A sits on another row, the row
                    ' ends with C.
                    dgProperty.CurrentRow.Cells("clmQTY").Value = row(6)
                    dgProperty.CurrentRow.Cells("clmUnit").Value = row(3)
                    dgProperty.CurrentRow.Cells("clmPropertyNo").Value = row(0)
                    dgProperty.CurrentRow.Cells("clmTotal").Value = row(7)
                    dgProperty.CurrentRow.Cells("clmUnitPrice").Value = Val(row(7)) / Val(row(6))
                    ' The fund is taken from the unit when none is set yet or the grid has exactly
                    ' two rows.
                    If txtFund.Text = "" Or dgProperty.Rows.Count = 2 Then
                        txtFund.Text = row(4)
                    End If

                End If

            Next
            ' When every matching unit is already on other rows, the row is removed. An empty
            ' result gives a count of 0 and keeps the row. BeginInvoke defers the removal until
            ' this handler has returned, since the grid rejects removing a row from within its own
            ' CellEndEdit.
            If ListedCount > 0 And ListedCount = ListItemsSearch.Rows.Count Then
                Call MsgBox("Item already selected. Please select other item.", vbInformation, "Cannot Select Item")
                Me.BeginInvoke(New System.Action(Sub() dgProperty.Rows.Remove(dgProperty.CurrentRow)))
            End If
        End If
    End Sub

    Private Sub cbRecName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRecName.SelectedIndexChanged
        ' The first matching employee supplies the designation from columns 2 and 3, joined by a
        ' comma. Counter is Static, so when nothing matches the previous designation stays.
        Dim EmpSearch As DataTable = Employee.EmployeeSearch(cbRecName.Text)
        Static Counter As String
        For Each Emp As DataRow In EmpSearch.Rows
            Counter = Emp(2) + ", " + Emp(3)
            Exit For
        Next
        cbRecDes.Text = Counter
        ' In the detail captions the stored code must stay, so only the designation is refreshed.
        If Me.Text = "ICS Details" Or Me.Text = "PAR Details" Then Exit Sub
        Dim ResNam() As String = cbRecName.Text.Split()
        Dim DateIss As String = dtDes.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Static Firstname As String = ""
        Firstname = ""
        If ResNam(0) = "" Then
        Else
            For Each Str As String In ResNam
                If Str <> "" Then Firstname = Firstname & Str(0)
            Next
        End If
        ' Choosing another receiver changes txtCode at once, since the code depends on the
        ' initials.
        Dim PARnos As String = Issuance.StrPARNo(DateIss, Firstname)
        txtCode.Text = PARnos
    End Sub

    Private Sub cbIssName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbIssName.SelectedIndexChanged
        ' Fills the issuer's designation the same way; this Static Counter likewise keeps the last
        ' value when nothing matches.
        Dim EmpSearch As DataTable = Employee.EmployeeSearch(cbIssName.Text)
        Static Counter As String
        For Each Emp As DataRow In EmpSearch.Rows
            Counter = Emp(2) + ", " + Emp(3)
            Exit For
        Next
        txtIssDes.Text = Counter
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    End Sub

    Private Sub dgProperty_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgProperty.CellValueChanged
        If e.RowIndex < 1 Then

            Exit Sub
        Else


        End If
    End Sub


    Private Sub dtDes_ValueChanged(sender As Object, e As EventArgs) Handles dtDes.ValueChanged
        ' Skipped in the detail captions, so loading dtDes from a stored record leaves its code
        ' untouched.
        If Me.Text = "ICS Details" Or Me.Text = "PAR Details" Then Exit Sub
        Dim ResNam() As String = cbRecName.Text.Split()
        Dim DateIss As String = dtDes.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Dim Firstname As String = ""
        If ResNam(0) = "" Then
        Else
            For Each Str As String In ResNam
                If Str <> "" Then Firstname = Firstname & Str(0)
            Next
        End If
        Dim PARnos As String = Issuance.StrPARNo(DateIss, Firstname)
        txtCode.Text = PARnos
    End Sub

    Private Sub dgProperty_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgProperty.UserDeletedRow
        ' When the only row left has no property number, the fund is cleared so the next chosen
        ' item sets it afresh.
        If dgProperty.RowCount = 1 And dgProperty.CurrentRow.Cells("clmPropertyNo").Value = "" Then
            txtFund.Text = ""
        Else

        End If

    End Sub

    Private Sub txtFund_TextChanged(sender As Object, e As EventArgs) Handles txtFund.TextChanged
    End Sub


    Private Sub cbRecName_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cbRecName.SelectedIndexChanged
    End Sub

    Private Sub txtCode_TextChanged(sender As Object, e As EventArgs) Handles txtCode.TextChanged
    End Sub

End Class
