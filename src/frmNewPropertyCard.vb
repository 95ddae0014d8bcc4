' Runs the property card form for the Property, Plant and Equipment (PPE) records, in one of two
' modes picked by the window title. In edit or view mode, Load fills the fields from tbl_property,
' plus tbl_po_details or tbl_transfer, and Save writes the changes through clsProperty. In new
' mode, Load fills the pick lists, and picking a stock number copies the issued item's details
' into the form. Quantity and amount changes recompute the total, and a total change can ask
' clsProperty for a new property number. An id-by-name employee dictionary, built in Load, links
' the "issued to" list to employee ids for saving.
Imports SupplyOffice_IS.ModConn
Imports MySql.Data.MySqlClient

Public Class frmNewPropertyCard
    Dim Stock As New clsStock
    Dim PropertyCard As New clsProperty
    Dim PropertyType As New clsPropertyType
    Dim Supplier As New clsSupplier
    Dim Issuance As New clsIssuance
    Dim Employee As New clsEmployee
    Dim Office As New clsOffice
    ''' <summary>
    ''' Maps employee id to name. Filled once in Load and read by name when saving or picking, so
    ''' two employees with the same name resolve to one id.
    ''' </summary>
    Dim employeeDictionary As New Dictionary(Of Integer, String)()
    ''' <summary>
    ''' Set when an employee is picked in CBIssuedTo; Save looks the id up again by name instead of
    ''' reading this field.
    ''' </summary>
    Dim selectedEmployeeId As Integer
    ''' <summary>
    ''' Holds the property number of the single matching record found during Save, before it is
    ''' renamed with the "(A)" suffix.
    ''' </summary>
    Dim bj As String
    Private Sub frmNewPropertyCard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(btnSave, "Save Record")
        ToolTip1.SetToolTip(txtClose, "Close Form")
        ' The caller must set the title and txtPropertyNo before showing the form; either the edit
        ' title or "<property no> Details" selects the edit/view path, anything else the new-card
        ' path.
        If Me.Text = "Edit Property, Plant and Equipment Details" Or Me.Text = txtPropertyNo.Text + " Details" Then
            CBProperty.Enabled = True
            CBDesc.Enabled = True
            txtAddDesc.Enabled = True
            txtUnit.Enabled = True
            txtEntity.Enabled = True
            cbSupplier.Enabled = True
            DTAcquired.Enabled = True
            Dim po As String = ""
            ' If several rows match, the last one's po_num wins; no rows or a NULL column both
            ' leave po empty and take the no-PO branch.
            Dim dtP As DataTable = LocalConnect("Select po_num from tbl_property where property_no = '" + MySqlHelper.EscapeString(txtPropertyNo.Text) + "' and is_deleted = 0")
            For Each dr As DataRow In dtP.Rows
                po = dr(0).ToString
            Next
            ' Without a PO, the details come only from tbl_property and the current holder from
            ' tbl_transfer (current_ao = 1). With a PO, tbl_po_details is joined to supply the
            ' supplier and fund cluster.
            If po = "" Then
                Dim dt As DataTable = LocalConnect("Select ppe, tbl_property.desc, add_desc, unit, date_acq, qty, amount, pro_type, stock_no
                                                         from tbl_property  where property_no = '" + MySqlHelper.EscapeString(txtPropertyNo.Text) + "' and is_deleted = 0")

                Dim dtO As DataTable = LocalConnect("Select property_no, tbl_emp.emp_name, from_officer, tbl_transfer.office, current_ao, to_officer
                                                         from tbl_transfer left join tbl_emp on tbl_emp.id = tbl_transfer.to_officer where property_no = '" + MySqlHelper.EscapeString(txtPropertyNo.Text) + "' 
                                                         and current_ao = 1")
                For Each dr As DataRow In dt.Rows
                    CBDesc.Text = dr(1).ToString
                    txtAddDesc.Text = dr(2).ToString
                    txtUnit.Text = dr(3).ToString
                    ' The entity box gets a fixed text here rather than the stored entity column.
                    txtEntity.Text = "SAMPLE PUBLIC AGENCY"
                    DTAcquired.Value = dr(4)
                    txtQuantity.Text = dr(5).ToString
                    txtAmount.Text = dr(6).ToString
                    CBProperty.Text = dr(0).ToString
                    CBCode.Text = dr(7).ToString
                    CBStock.Text = dr(8).ToString
                Next
                ' The holder name comes from tbl_emp through to_officer, and the office from the
                ' transfer row itself; with several current rows the last one is shown.
                For Each dr As DataRow In dtO.Rows
                    CBIssuedTo.Text = dr(1).ToString
                    CBOffice.Text = dr(3).ToString
                Next
            Else
                Dim dt As DataTable = LocalConnect("Select ppe, tbl_property.desc, add_desc, unit, date_acq, qty, amount, pro_type, tbl_po_details.supplier, stock_no, 
                                                        tbl_po_details.fund_cluster from tbl_property left join tbl_po_details on 
                                                        tbl_property.po_num = tbl_po_details.po_num where property_no = '" + MySqlHelper.EscapeString(txtPropertyNo.Text) + "' and tbl_po_details.is_deleted = 0")

                For Each dr As DataRow In dt.Rows
                    CBDesc.Text = dr(1).ToString
                    txtAddDesc.Text = dr(2).ToString
                    txtUnit.Text = dr(3).ToString
                    txtEntity.Text = "SAMPLE PUBLIC AGENCY"
                    txtFund.Text = dr(10).ToString
                    DTAcquired.Value = dr(4)
                    txtQuantity.Text = dr(5).ToString
                    txtAmount.Text = dr(6).ToString
                    CBProperty.Text = dr(0).ToString
                    CBCode.Text = dr(7).ToString
                    cbSupplier.Text = dr(8).ToString
                    CBStock.Text = dr(9).ToString
                Next
            End If
            txtFund.Enabled = True

            CBProperty.Items.Clear()

            ' In edit mode the PPE list is refilled from the first column of ListPPE, after the
            ' text was already set above, so the loaded value stays in the box.
            For Each dr As DataRow In PropertyCard.ListPPE.Rows
                'region ComboBox
                CBProperty.Items.Add(dr(0).ToString)
                CBProperty.AutoCompleteCustomSource.Add(dr(0).ToString)
            Next

        Else

            btnSave.Visible = True

            ' Clearing txtPropertyNo fires its TextChanged handler, which outside edit mode only
            ' runs its query.
            txtPropertyNo.Text = ""
            txtFund.Text = ""
            CBStock.Items.Clear()
            CBCode.Items.Clear()
            CBDesc.Items.Clear()
            CBProperty.Items.Clear()

            cbSupplier.Items.Clear()

            CBStock.Text = ""
            CBCode.Text = ""
            CBDesc.Text = ""
            CBProperty.Text = ""
            txtAmount.Text = ""
            ' "--None--" is added first, so index 0 of CBStock is the no-stock choice that the
            ' CBStock and CBDesc handlers rely on.
            CBStock.Items.Add("--None--")
            Label7.Text = "Stock No.:"

            CBProperty.Enabled = True
            CBDesc.Enabled = True

            Dim dt3 As DataTable = Stock.ListIssuedItem() 'list of all items
            Dim dt4 As DataTable = Stock.DisplayItemProperty 'for Auto Complete
            Dim dt5 As DataTable = PropertyCard.ListPropertyNo
            Dim dt6 As DataTable = PropertyType.DisplayPropertyType
            Dim dt7 As DataTable = Supplier.DisplaySupplier
            Dim dtEmp As DataTable = Employee.EmployeeList("")
            Dim dOffice As DataTable = Office.DisplayOffice()


            For Each dr As DataRow In Stock.ListFundCluster.Rows
                txtFund.Items.Add(dr(0).ToString)
            Next

            ' Each issued item row feeds both lists: column 0 goes to the stock numbers and column
            ' 1 to the PPE names.
            For Each dr As DataRow In dt3.Rows
                'region ComboBox
                CBStock.Items.Add(dr(0).ToString)
                CBStock.AutoCompleteCustomSource.Add(dr(0).ToString)
                CBProperty.Items.Add(dr(1).ToString)
                CBProperty.AutoCompleteCustomSource.Add(dr(1).ToString)
            Next
            For Each dr As DataRow In dt6.Rows
                CBCode.Items.Add(dr(1).ToString)
                CBCode.AutoCompleteCustomSource.Add(dr(1).ToString)
            Next
            For Each dr As DataRow In dt7.Rows
                cbSupplier.Items.Add(dr(0).ToString)
                cbSupplier.AutoCompleteCustomSource.Add(dr(0).ToString)
            Next

            ' Custom-source autocomplete suggests only the strings added in the loops above.
            CBProperty.AutoCompleteSource = AutoCompleteSource.CustomSource
            CBStock.AutoCompleteSource = AutoCompleteSource.CustomSource
            CBCode.AutoCompleteSource = AutoCompleteSource.CustomSource
            cbSupplier.AutoCompleteSource = AutoCompleteSource.CustomSource
        End If


        ' Runs in both modes. ContainsKey stops a repeated id from adding a second copy of the
        ' name to the list or the dictionary.
        For Each employeeRow As DataRow In Employee.EmployeeList().Rows
            Dim employeeId As Integer = Convert.ToInt32(employeeRow("id"))
            Dim employeeName As String = employeeRow("emp_name").ToString()
            If Not employeeDictionary.ContainsKey(employeeId) Then
                CBIssuedTo.Items.Add(employeeName)
                CBIssuedTo.AutoCompleteCustomSource.Add(employeeName)

                employeeDictionary.Add(employeeId, employeeName)
            End If
        Next
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Formatted with the invariant culture, so the stored text keeps the same layout whatever
        ' the user's regional settings.
        Dim acquired As String = DTAcquired.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        If Me.Text = "Edit Property, Plant and Equipment Details" Then
            If MsgBox("Are you sure you want to edit this PPE? It might result with inconsistent data.", vbYesNo + vbCritical + vbQuestion, "Continue?") = vbYes Then
                ' Quantity, amount and total pass through Val then CInt, so "12.6" becomes 13 and
                ' non-numeric text becomes 0. The PO number is read again with a parameter and
                ' requires the property row to exist, since Rows(0) is taken.
                PropertyCard.EditProperty(txtPropertyNo.Text, CBProperty.Text, CBDesc.Text, txtAddDesc.Text, CBCode.Text,
                                          acquired, txtUnit.Text, CInt(Val(txtQuantity.Text)), CInt(Val(txtAmount.Text)), CInt(Val(txtTotal.Text)), LocalConnect("Select po_num from tbl_property where property_no = @p0", txtPropertyNo.Text).Rows(0)(0).ToString, txtFund.Text.Trim(), "")

                ' The signed-in user's name is taken from the main form's label and passed to
                ' UpdateIssuedEMP as the status value.
                Dim status As String = frmMain.lblUsername.Text
                ' The holder is changed only when an employee is picked from the list; with none
                ' picked it stays as it was.
                If CBIssuedTo.SelectedItem IsNot Nothing Then
                    Dim selectedEmployeeName As String = CBIssuedTo.SelectedItem.ToString()
                    ' A name with no dictionary entry yields the default pair, so the id sent is
                    ' 0.
                    Dim selectedEmployeeId As Integer = employeeDictionary.FirstOrDefault(Function(pair) pair.Value = selectedEmployeeName).Key
                    PropertyCard.UpdateIssuedEMP(txtPropertyNo.Text.Trim(), CStr(selectedEmployeeId), status, CBOffice.Text.Trim(), txtFund.Text.Trim())
                End If

                MsgBox("Property/Plant/Equipment successfully updated.", vbInformation, "Edit PPE Details")
            Else

                MsgBox("Operation canceled. No data is edited.", vbInformation, "Edit PPE Details")
            End If
        Else

            ' Only the first empty required field is flagged per click; the error marks are
            ' cleared when a stock number is picked.
            If txtEntity.Text.Trim = "" Then
                ErrorProvider1.SetError(txtEntity, "Please fill up the form properly. Item not saved.")

            ElseIf txtFund.Text.Trim = "" Then
                ErrorProvider1.SetError(txtFund, "Please fill up the form properly. Item not saved.")
            Else
                ' The number of existing cards matching PPE, description, extra description and
                ' total decides the path. With 0 a new number is made, with 1 the existing card is
                ' renamed, and with more a further number is made.
                If PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count = 0 Then
                    ' The total is split at 15000. For example, quantity 3 and amount 4999.5 give
                    ' 14998.5, rounded to even as 14998, which takes the lower branch that calls
                    ' NewSemiProNo.
                    If Val(txtTotal.Text) >= 15000 Then


                    Else
                        Dim prono As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)
                    End If


                ElseIf PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count = 1 Then

                    ' The match is queried again here, and if rows differ the last one's number is
                    ' kept in bj.
                    For Each dr As DataRow In PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows
                        bj = CStr(dr(0))
                    Next

                    Dim safeNo As String = MySqlHelper.EscapeString(bj)
                    ' The existing number X becomes "X(A)" so the old card stays distinguishable
                    ' from the new one. The transfer and card tables are renamed before
                    ' tbl_property itself, all with the same escaped value.
                    Dim ed As String = "Update tbl_property set property_no = '" + safeNo + "(A)' where property_no = '" + safeNo + "'"



                    Dim tr As String = "Update tbl_transfer set property_no = '" + safeNo + "(A)' WHERE  property_no = '" + safeNo + "'"
                    Dim tp As String = "Update tbl_propertycard set property_no = '" + safeNo + "(A)' WHERE  property_no = '" + safeNo + "'"
                    EditDatabase(tr)
                    EditDatabase(tp)
                    EditDatabase(ed)
                    Dim sem As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)
                    If Val(txtTotal.Text) >= 15000 Then
                    Else
                    End If
                Else
                    Dim ctr1 As Integer = PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count

                    Dim sem As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)
                    If Val(txtTotal.Text) >= 15000 Then
                    Else
                    End If
                End If

                ' The same message and field reset follow every non-empty save path.
                MsgBox("New blank property card saved.", vbInformation, "Information")

                CBStock.Text = "--None--"
                CBCode.Text = ""
                CBDesc.Text = ""
                CBProperty.Text = ""
                txtUnit.Text = ""
                cbSupplier.Text = ""
                txtAmount.Text = ""
                txtAddDesc.Text = ""
                txtQuantity.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The description list is rebuilt for the chosen PPE, so descriptions from a previous PPE
    ''' don't linger; autocomplete here draws on the list items themselves.
    ''' </summary>
    Private Sub CBProperty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBProperty.SelectedIndexChanged
        CBDesc.Items.Clear()
        For Each dr As DataRow In Stock.DisplayDesc(CBProperty.Text.Trim()).Rows
            CBDesc.Items.Add(dr(0).ToString)
        Next

        CBDesc.AutoCompleteSource = AutoCompleteSource.ListItems
        CBDesc.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub

    ''' <summary>
    ''' Picking a stock number clears any earlier validation marks and the supplier before
    ''' refilling.
    ''' </summary>
    Private Sub CBStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBStock.SelectedIndexChanged
        txtFund.Enabled = True
        ErrorProvider1.Clear()
        cbSupplier.Text = ""
        ' The query matches property_no against the stock box text. Columns 11 and 12 repeat
        ' entity and fund_cluster, so those two boxes are written twice with the same values.
        Dim dt As DataTable = LocalConnect("Select ppe, tbl_property.desc, add_desc, unit, entity, fund_cluster, date_acq, qty, amount, pro_type, supplier, entity, fund_cluster from tbl_property where property_no =  '" + MySqlHelper.EscapeString(CBStock.Text) + "'")
        If Me.Text = "Edit Property, Plant and Equipment Details" And CBStock.Text <> "" Then
            txtFund.Enabled = False
            For Each dr As DataRow In dt.Rows
                CBDesc.Text = dr(1).ToString
                txtAddDesc.Text = dr(2).ToString
                txtUnit.Text = dr(3).ToString
                txtEntity.Text = dr(4).ToString
                txtFund.Text = dr(5).ToString
                DTAcquired.Text = dr(6).ToString
                txtQuantity.Text = dr(7).ToString
                txtAmount.Text = dr(8).ToString
                CBProperty.Text = dr(0).ToString
                CBCode.Text = dr(9).ToString
                cbSupplier.Text = dr(10).ToString
                txtEntity.Text = dr(11).ToString
                txtFund.Text = dr(12).ToString
            Next
        Else

            ' "--None--" unlocks the fields for manual entry; a real stock number locks them and
            ' fills them from the issued item instead.
            If CBStock.Text = "--None--" Then

                CBDesc.Enabled = True
                CBProperty.Enabled = True
                txtUnit.Enabled = True
                txtFund.Enabled = True
            Else
                CBDesc.Enabled = False
                CBProperty.Enabled = False
                txtUnit.Enabled = False
                For Each dr As DataRow In Stock.SelectIssuedItem(CBStock.Text.Trim, CBProperty.Text.Trim, CBDesc.Text.Trim).Rows
                    Dim amount As String = dr(5).ToString
                    Dim cluster As String = dr(4).ToString
                    ' The per-unit amount is the row total divided by quantity; for example, 15000
                    ' and 4 give 3750. CInt then rounds any fraction to the nearest whole number.
                    Dim amou As Integer = CInt(Val(dr(5).ToString) / Val(dr(6).ToString))
                    txtUnit.Text = cluster
                    CBProperty.Text = dr(1).ToString
                    CBDesc.Text = dr(2).ToString
                    txtFund.Text = dr(9).ToString
                    txtFund.Enabled = False
                    txtQuantity.Text = dr(6).ToString
                    txtAmount.Text = amou.ToString
                Next
                ' The acquisition date and supplier come from the issuance record, and the last
                ' row wins if there are several.
                For Each dr As DataRow In Issuance.DisplayDateSupplier(CBStock.Text).Rows
                    Dim transportDate As DateTime = Convert.ToDateTime(dr(0).ToString)
                    Dim formattedSecondDate As String = transportDate.ToString("yyyy-MM-dd HH: mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                    DTAcquired.Value = CDate(formattedSecondDate)
                    cbSupplier.Text = dr(1).ToString
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Choosing a description looks up its stock number. An empty stock number selects index 0
    ''' ("--None--"), and both paths fire the CBStock handler.
    ''' </summary>
    Private Sub CBDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBDesc.SelectedIndexChanged
        Dim dt As DataTable = Stock.SelectIssuedItem(CBStock.Text, CBProperty.Text, CBDesc.Text)
        For Each dr As DataRow In dt.Rows
            If dr(0).ToString = "" Then
                CBStock.SelectedIndex = 0
            Else
                CBStock.Text = dr(0).ToString

            End If
        Next
    End Sub

    ''' <summary>
    ''' Setting the text to "" and then to the total fires txtTotal's handler twice: first with 0,
    ''' then with the new total.
    ''' </summary>
    Private Sub txtQuantity_TextChanged(sender As Object, e As EventArgs) Handles txtQuantity.TextChanged
        Dim total As Double = Math.Round(Val(txtQuantity.Text) * Val(txtAmount.Text))
        txtTotal.Text = ""
        txtTotal.Text = total.ToString
    End Sub

    ''' <summary>
    ''' Mirrors the quantity handler, so editing either factor keeps the total in step.
    ''' </summary>
    Private Sub txtAmount_TextChanged(sender As Object, e As EventArgs) Handles txtAmount.TextChanged
        Dim total As Double = Math.Round(Val(txtQuantity.Text) * Val(txtAmount.Text))
        txtTotal.Text = ""
        txtTotal.Text = total.ToString
    End Sub

    Private Sub txtClose_Click(sender As Object, e As EventArgs) Handles txtClose.Click
        If MsgBox("New Property Card form will close, item details will not be saved. Are you sure you want to close form?",
               vbYesNo + vbInformation, "Form Closing") = vbYes Then
            ' The reset below runs after Close returns, and the FormClosing handler performs the
            ' same reset as well.
            Me.Close()
            CBStock.Text = "--None--"
            CBCode.Text = ""
            CBDesc.Text = ""
            CBProperty.Text = ""
            txtUnit.Text = ""
            cbSupplier.Text = ""
            txtAmount.Text = ""
            txtAddDesc.Text = ""
            txtQuantity.Text = ""

        Else

        End If
    End Sub

    ''' <summary>
    ''' Clearing on every close means a reopened form does not start with the last card's values.
    ''' </summary>
    Private Sub frmNewPropertyCard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CBStock.Text = "--None--"
        CBCode.Text = ""
        CBDesc.Text = ""
        CBProperty.Text = ""
        txtUnit.Text = ""
        cbSupplier.Text = ""
        txtAmount.Text = ""
        txtAddDesc.Text = ""
        txtQuantity.Text = ""

    End Sub

    ''' <summary>
    ''' This handles txtPropertyNo. It refills the form only under the edit title, so the number set
    ''' by the total handler in new mode does not overwrite the fields.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtPropertyNo.TextChanged


        Dim dt As DataTable = LocalConnect("Select ppe, tbl_property.desc, add_desc, unit, entity, fund_cluster, date_acq, qty, amount, pro_type, supplier, entity, fund_cluster from tbl_property where property_no =  '" + MySqlHelper.EscapeString(txtPropertyNo.Text) + "'")
        If Me.Text = "Edit Property, Plant and Equipment Details" Then
            txtFund.Enabled = False
            For Each dr As DataRow In dt.Rows
                CBDesc.Text = dr(1).ToString
                txtAddDesc.Text = dr(2).ToString
                txtUnit.Text = dr(3).ToString
                txtEntity.Text = dr(4).ToString
                txtFund.Text = dr(5).ToString
                DTAcquired.Value = dr(6)
                txtQuantity.Text = dr(7).ToString
                txtAmount.Text = dr(8).ToString
                CBProperty.Text = dr(0).ToString
                CBCode.Text = dr(9).ToString
                cbSupplier.Text = dr(10).ToString
                txtEntity.Text = dr(11).ToString
                txtFund.Text = dr(12).ToString
            Next
        End If

    End Sub

    Private Sub txtFund_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtFund.SelectedIndexChanged

    End Sub

    Private Sub txtFund_TextChanged(sender As Object, e As EventArgs) Handles txtFund.TextChanged

    End Sub

    Private Sub CBCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBCode.SelectedIndexChanged
        Dim ctr As Integer = PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count
        If CBStock.Text = "" Or CBStock.Text = "--None--" Then
        Else
            If Val(txtTotal.Text) >= 15000 Then
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only in new mode with a real stock number does a total below 15000 get a fresh number from
    ''' NewSemiProNo, written into txtPropertyNo.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged
        Dim ctr As Integer = PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count

        If CBStock.Text = "" Or CBStock.Text = "--None--" Or Me.Text = "Edit Property, Plant and Equipment Details" Then

        Else

            If Val(txtTotal.Text) >= 15000 Then


            Else
                Dim pn As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)
                txtPropertyNo.Text = pn
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index -1 means the text was typed or cleared rather than picked, and the cached id is left
    ''' unchanged.
    ''' </summary>
    Private Sub CBIssuedTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBIssuedTo.SelectedIndexChanged
        If CBIssuedTo.SelectedIndex <> -1 Then
            Dim selectedEmployeeName As String = CBIssuedTo.SelectedItem.ToString()
            selectedEmployeeId = employeeDictionary.FirstOrDefault(Function(pair) pair.Value = selectedEmployeeName).Key

        End If

    End Sub

End Class
