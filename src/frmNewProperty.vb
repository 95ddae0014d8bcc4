' Windows form for recording a new property, plant or equipment item. Load fills the combo boxes
' and their autocomplete lists from the stock, supplier, employee and office classes. Choosing a
' stock entry then fills property, description, unit, date and supplier, and choosing a property
' reloads its descriptions. Quantity and unit price keep the total current. At save, that total,
' together with the property and descriptions, decides how many matching numbers already exist,
' and that count picks the sequence passed to PropertyCard.NewPropertyNo.
Imports System.Globalization

Imports ClassModule
Public Class frmNewProperty
    ''' <summary>
    ''' Data-access class instances shared by the handlers below; apart from bi, the form keeps no
    ''' other record state in fields.
    ''' </summary>
    Dim Stock As New clsStock
    Dim PropertyCard As New clsProperty
    Dim PropertyType As New clsPropertyType
    Dim Supplier As New clsSupplier
    Dim Issuance As New clsIssuance
    Dim Employee As New clsEmployee
    Dim Office As New clsOffice
    ''' <summary>
    ''' Property number of the single existing match, set in btnSave_Click just before that number
    ''' is renamed.
    ''' </summary>
    Dim bi As String

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim AcquiredDate As String = DTAcquired.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        ' Entity and fund are checked in that order, and only the first empty one gets an error
        ' icon; nothing is numbered until both hold text.
        If txtEntity.Text.Trim = "" Then
            ErrorProvider1.SetError(txtEntity, "Please fill up the form properly. Item not saved.")
        ElseIf txtFund.Text.Trim = "" Then
            ErrorProvider1.SetError(txtFund, "Please fill up the form properly. Item not saved.")

        Else
            ' Counts existing records with the same property, description, additional description
            ' and total. The count picks the sequence for NewPropertyNo: no match gives 1, one
            ' match gives 2, and n matches give n + 1.
            If PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count = 0 Then
                Dim NewPrDate As String = PropertyCard.NewPropertyNo(DTAcquired.Value, txtFund.Text, CBCode.Text, 1, CBProperty.Text, CBDesc.Text, "")
                ' The 15000 total splits the case: a total of 12000, for example, goes to the Else
                ' and also gets a semi number from NewSemiProNo, while 15000 or more keeps only
                ' the property number.
                If Val(txtTotal.Text) >= 15000 Then


                Else
                    Dim NewSemi As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)

                End If
            Else
                If PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count = 1 Then

                    ' With exactly one row this loop runs once, so bi ends up as that row's first
                    ' column, the existing property number.
                    For Each row As DataRow In PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows
                        bi = row(0)
                    Next

                    ' Doubling single quotes stops a number containing an apostrophe from ending
                    ' the SQL string literal early; the escaped value serves as both the matched
                    ' value and the base of the new one.
                    Dim SafeNo As String = Replace(bi, "'", "''")
                    Dim Update1 As String = "Update tbl_property set property_no = '" & SafeNo & "(A)' where property_no = '" & SafeNo & "'"
                    Dim Update2 As String = "Update tbl_transfer set property_no = '" & SafeNo & "(A)' WHERE  property_no = '" & SafeNo & "'"
                    Dim Update3 As String = "Update tbl_propertycard set property_no = '" & SafeNo & "(A)' WHERE  property_no = '" & SafeNo & "'"

                    ' Transfer and property card rows are renamed before tbl_property itself, so
                    ' in all three tables a number N becomes N(A), and the new item then takes
                    ' sequence 2.
                    ModConn.EditDatabase(Update2)
                    ModConn.EditDatabase(Update3)
                    ModConn.EditDatabase(Update1)

                    Dim NewPrDate As String = PropertyCard.NewPropertyNo(DTAcquired.Value, txtFund.Text, CBCode.Text, 2, CBProperty.Text, CBDesc.Text, "")
                    Dim NewSemi As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)
                    If Val(txtTotal.Text) >= 15000 Then


                    Else


                    End If
                Else
                    ' Two or more matches: the sequence continues from the count, so three
                    ' existing matches give sequence 4, and nothing is renamed in this branch.
                    Dim ReturnCount As Integer = PropertyCard.DisplayProNo(CBProperty.Text.Trim, CBDesc.Text.Trim, txtAddDesc.Text.Trim, txtTotal.Text).Rows.Count
                    Dim NewPrDate As String = PropertyCard.NewPropertyNo(DTAcquired.Value, txtFund.Text, CBCode.Text, ReturnCount + 1, CBProperty.Text, CBDesc.Text, "")
                    Dim NewSemi As String = PropertyCard.NewSemiProNo(CBCode.Text, txtQuantity.Text, CBProperty.Text, CBDesc.Text, DTAcquired.Value)

                    If Val(txtTotal.Text) >= 15000 Then


                    Else


                    End If
                End If
                ' The confirmation runs after either the single-match or the multiple-match
                ' branch.
                MsgBox("New property/ plant/ equipment saved", vbInformation, "Information")
            End If


        End If


    End Sub
    ''' <summary>
    ''' Clearing every list first keeps repeated loads from duplicating items. "--None--" is added
    ''' before the stock rows so it sits at index 0, which CBDesc_SelectedIndexChanged relies on.
    ''' </summary>
    Private Sub frmNewProperty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFund.Text = ""
        CBStock.Items.Clear()
        CBCode.Items.Clear()
        CBDesc.Items.Clear()
        CBProperty.Items.Clear()
        cbSupplier.Items.Clear()
        txtOfficer.Items.Clear()
        txtReceivedby.Items.Clear()
        txtOffice.Items.Clear()

        CBStock.Text = ""
        CBCode.Text = ""
        CBDesc.Text = ""
        CBProperty.Text = ""
        TxtRemarks.Text = ""
        txtAmount.Text = ""
        CBStock.Items.Add("--None--")

        CBProperty.Enabled = True
        CBDesc.Enabled = True


        ' Stock names come from column 2 of the supply records and property names from column 0 of
        ' DisplayItemProperty; each value goes into both the drop-down list and the autocomplete
        ' source.
        Dim STKdatatable As DataTable = LocalConnect(Stock.DisplayRecord("Supply"))
        Dim PRdatatable As DataTable = Stock.DisplayItemProperty()
        Dim PNdatatable As DataTable = PropertyCard.ListPropertyNo()
        Dim SPdatatable As DataTable = Supplier.DisplaySupplier()
        Dim OEdatatable As DataTable = Employee.EmployeeList("")
        Dim OFdatatable As DataTable = Office.DisplayOffice()

        For Each row As DataRow In STKdatatable.Rows
            CBStock.Items.Add(row(2).ToString)
            CBStock.AutoCompleteCustomSource.Add(row(2).ToString)
        Next

        For Each row As DataRow In PRdatatable.Rows
            CBProperty.Items.Add(row(0).ToString)
            CBProperty.AutoCompleteCustomSource.Add(row(0).ToString)
        Next

        For Each row As DataRow In SPdatatable.Rows
            cbSupplier.Items.Add(row(0).ToString)
            cbSupplier.AutoCompleteCustomSource.Add(row(0).ToString)
        Next

        ' The same employee list feeds both the officer box and the received-by box.
        For Each row As DataRow In OEdatatable.Rows
            txtOfficer.Items.Add(row(0).ToString)
            txtOfficer.AutoCompleteCustomSource.Add(row(0).ToString)
            txtReceivedby.Items.Add(row(0).ToString)
            txtReceivedby.AutoCompleteCustomSource.Add(row(0).ToString)
        Next

        ' Offices are shown as name then code, e.g. name Accounting with code ACC gives
        ' "Accounting, ACC".
        For Each row As DataRow In OFdatatable.Rows
            Dim OfficeCode As String = row(1).ToString
            Dim OfficeName As String = row(0).ToString
            Dim ListOffice As String = OfficeName & ", " & OfficeCode
            txtOffice.Items.Add(ListOffice)
            txtOffice.AutoCompleteCustomSource.Add(ListOffice)




        Next


        ' CBDesc is left out here because its autocomplete uses its own list items, set in
        ' CBProperty_SelectedIndexChanged.
        CBProperty.AutoCompleteSource = AutoCompleteSource.CustomSource
        CBStock.AutoCompleteSource = AutoCompleteSource.CustomSource
        CBCode.AutoCompleteSource = AutoCompleteSource.CustomSource
        cbSupplier.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtOfficer.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtReceivedby.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtOffice.AutoCompleteSource = AutoCompleteSource.CustomSource

        CBStock.Text = "--None--"


    End Sub

    Private Sub CBProperty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBProperty.SelectedIndexChanged
        CBDesc.Items.Clear()
        ' Descriptions are reloaded from scratch for the chosen property, so no description from
        ' an earlier property stays in the list.
        Dim DESCDATATABLE As DataTable = Stock.DisplayDesc(CBProperty.Text.Trim)

        For Each row As DataRow In DESCDATATABLE.Rows
            CBDesc.Items.Add(row(0).ToString)

        Next

        CBDesc.AutoCompleteSource = AutoCompleteSource.ListItems
        CBDesc.AutoCompleteMode = AutoCompleteMode.SuggestAppend


    End Sub
    Private Sub CBStock_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBStock.SelectedIndexChanged

        ' Choosing "--None--" reopens description, property and unit for manual entry; any other
        ' stock item locks them and fills them from the stock record.
        ErrorProvider1.Clear()

        cbSupplier.Text = ""

        If CBStock.Text = "--None--" Then
            CBDesc.Enabled = True
            CBProperty.Enabled = True
            txtUnit.Enabled = True
        Else
            CBDesc.Enabled = False
            CBProperty.Enabled = False
            txtUnit.Enabled = False
            Dim MaterialDetails As DataTable = Stock.SelectedStock(CBStock.Text.Trim, CBProperty.Text.Trim, CBDesc.Text.Trim)

            ' Columns 1, 2 and 4 give property, description and unit; if several rows come back,
            ' the last row's values remain.
            For Each row As DataRow In MaterialDetails.Rows
                Dim total As String = row(5).ToString
                Dim unit As String = row(4).ToString

                txtUnit.Text = unit
                CBProperty.Text = row(1).ToString
                CBDesc.Text = row(2).ToString
            Next

            ' Acquisition date and supplier come from the stock's issuance records, and again the
            ' last row wins. The formatted string is converted back to a Date when it is assigned
            ' to DTAcquired.Value.
            For Each row As DataRow In Issuance.DisplayDateSupplier(CBStock.Text).Rows
                Dim dateString As DateTime = Convert.ToDateTime(row(0).ToString)
                Dim AcquiredDate As String = dateString.ToString("yyyy-MM-dd HH: mm:ss", CultureInfo.InvariantCulture)

                DTAcquired.Value = AcquiredDate
                cbSupplier.Text = row(1).ToString
            Next
        End If

    End Sub


    Private Sub CBDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBDesc.SelectedIndexChanged


        ' Looks up the stock entry for the current stock, property and description. An empty first
        ' column means no stock item, so index 0, the "--None--" entry, is selected.
        Dim StockDT As DataTable = Stock.SelectedStock(CBStock.Text, CBProperty.Text, CBDesc.Text)
        For Each row As DataRow In StockDT.Rows
            If row(0).ToString = "" Then
                CBStock.SelectedIndex = 0
            Else
                CBStock.Text = row(0).ToString
            End If

        Next
    End Sub

    Private Sub txtAmount_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAmount.KeyPress
        ' A key passes if its character is numeric on its own, which covers the digits, or if it
        ' is backspace (Chr(8)). Setting Handled to True drops every other key before it reaches
        ' the box.
        If IsNumeric(e.KeyChar.ToString) Then
            e.Handled = False
        Else
            If e.KeyChar = Chr(8) Then
                e.Handled = False
            Else
                e.Handled = True
            End If


        End If
    End Sub

    Private Sub CBCode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBCode.SelectedIndexChanged

    End Sub

    Private Sub CBCode_LostFocus(sender As Object, e As EventArgs) Handles CBCode.LostFocus
        ' A value counts only if it exactly matches a list item; an empty error string removes the
        ' icon.
        If CBCode.Items.Contains(CBCode.Text) Then
            ErrorProvider1.SetError(CBCode, "")
        Else
            ErrorProvider1.SetIconAlignment(CBCode, ErrorIconAlignment.MiddleLeft)
            ErrorProvider1.SetError(CBCode, "Value not found in the list. Please select from the list or add new property type.")
        End If
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub CBProperty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CBProperty.KeyPress


    End Sub

    ''' <summary>
    ''' Total is quantity times unit price, e.g. 3 × 2500 = 7500. The Double product is rounded to
    ''' a whole number, so 1.5 × 5 shows 8.
    ''' </summary>
    Private Sub txtAmount_TextChanged(sender As Object, e As EventArgs) Handles txtAmount.TextChanged
        ' Val reads only the leading number, so an empty box counts as 0 and "12abc" counts as 12.
        ' Math.Round rounds halves to the even whole number, so 2.5 gives 2.
        Dim sum As Double = Math.Round(Val(txtQuantity.Text) * Val(txtAmount.Text))
        txtTotal.Text = ""
        txtTotal.Text = sum.ToString

    End Sub

    Private Sub txtQuantity_TextChanged(sender As Object, e As EventArgs) Handles txtQuantity.TextChanged
        ' Same formula as txtAmount_TextChanged, so editing either the quantity or the unit price
        ' keeps the total current.
        Dim sum As Double = Math.Round(Val(txtQuantity.Text) * Val(txtAmount.Text))
        txtTotal.Text = ""
        txtTotal.Text = sum.ToString
    End Sub

    Private Sub txtClose_Click(sender As Object, e As EventArgs) Handles txtClose.Click
        Me.Close()
    End Sub

    Private Sub txtClear1_Click(sender As Object, e As EventArgs) Handles txtClear1.Click
        ' Clears the item section. Clearing quantity and amount raises their TextChanged handlers,
        ' which set the total to 0.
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

    Private Sub txtClear2_Click(sender As Object, e As EventArgs) Handles txtClear2.Click
        ' Clears only the remarks, fund, office and people fields, leaving the item section as it
        ' is.
        TxtRemarks.Text = ""
        txtFund.Text = ""
        txtIssuedBy.Text = ""
        txtOffice.Text = ""
        txtOfficer.Text = ""
        txtReceivedby.Text = ""
    End Sub

    Private Sub txtAddDesc_TextChanged(sender As Object, e As EventArgs) Handles txtAddDesc.TextChanged

    End Sub

    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged

    End Sub
End Class
