' Dialog for entering or editing one line item of a delivery on the frmNewDelivery instance passed
' to the constructor. It validates the item, writes it to the stock, stock card, property and PO
' records, and mirrors it as a row of that form's dgDelivery grid. A caption decides the mode:
' "Edit Item Details" overwrites the grid row painted red, while other captions add rows, and a
' first-entry save also creates the PO header when none exists and locks the delivery's header
' fields. Changes to the quantity, unit price, property type or stock number fire handlers that
' look up existing items, fill other fields and regenerate the property number, so editing one
' field can cascade through several handlers. After a save the fields are cleared, and while the
' grid has rows, closing only hides the dialog so the same instance is reused.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization

Public Class frmNewStocks
    ''' <summary>
    ''' Generates property numbers (NewPropertyNo, TestNewSemiProNo) for the quantity, price and
    ''' property-type handlers; saving properties goes through PropertyType instead.
    ''' </summary>
    Dim PropertyClass As New clsProperty
    Dim _myCBIndex As Integer
    Dim _myCBChanging As Boolean = False
    ''' <summary>
    ''' Writes item rows, stock card entries, SaveTempItems and SaveItemsOnline calls for an item,
    ''' and issues new stock numbers in the property-type handler.
    ''' </summary>
    Dim Stock As New clsStock
    Public Property frmDelivery As frmNewDelivery
    Public Issuance As New clsIssuance
    ''' <summary>
    ''' Saves the property record through SaveNewProperty in every save path that has a property
    ''' number.
    ''' </summary>
    Public PropertyType As New clsProperty
    ''' <summary>
    ''' Creates the PO header on the first-entry paths when no non-deleted header with this PO
    ''' number exists.
    ''' </summary>
    Private PO As New clsPO

    ''' <summary>
    ''' Takes the delivery form whose header fields (entity, fund, supplier, date, officer, office,
    ''' PO, IAR, OR) and dgDelivery grid all save paths read and write; if form1 is Nothing, those
    ''' paths throw on their first access to it.
    ''' </summary>
    Public Sub New(ByVal form1 As frmNewDelivery)
        MyBase.New()
        InitializeComponent()
        Me.form1 = form1
    End Sub
    ''' <summary>
    ''' Set only by the constructor; read by both save methods, the property-number handlers, the
    ''' duplicate check in the stock-number handler and FormClosing.
    ''' </summary>
    Dim form1 As frmNewDelivery
    Dim formMain As frmMain

    Public Sub NewMain(ByVal formMain As frmMain)
        InitializeComponent()
        Me.formMain = formMain
    End Sub

    ''' <summary>
    ''' Saves the current entry using the delivery form's caption, not this dialog's, to choose
    ''' between the update path and first entry; unlike btnSave_Click it has no online/offline
    ''' branch and afterwards clears the fields without reloading the dropdown lists.
    ''' </summary>
    Public Sub SaveForm()
        Dim connstatus As String = frmMain.tssNetStatus.Text
        ' The checkbox pair picks the required fields: supply plus property needs both numbers,
        ' quantity, price, type and extra description; supply alone needs only stock number,
        ' quantity and price; property alone, and also neither box checked, falls to the Else and
        ' needs the property fields.
        If cbSupply.Checked = True And cbProperty.Checked = True Then
            If txtPropertyNo.Text = "" Or txtStockNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" Or txtAddDesc.Text = "" _
            Or cbPropertyType.Text = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        ElseIf cbSupply.Checked = True And cbProperty.Checked = False Then
            If txtStockNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        Else
            If txtPropertyNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" _
            Or txtAddDesc.Text = "" Or cbPropertyType.Text = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        End If

        ' Header values are read from the delivery form at save time, so each item is stored with
        ' whatever the header shows at that moment.
        Dim venue As String = form1.txtEntity.Text
        Dim fund As String = form1.txtFund.Text
        Dim supp As String = form1.cbSupplier.Text
        ' Formatted with the invariant culture so the stored date string has the same layout
        ' whatever the machine's regional settings.
        Dim date1 As String = form1.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Dim officer As String = form1.cbOfficer.Text
        Dim office As String = form1.cbOffice.Text
        Dim po_num As String = form1.txtPO.Text
        Dim IAR As String = form1.txtIAR.Text
        Dim user As String = frmMain.lblUsername.Text

        Dim stock_no As String = txtStockNo.Text
        Dim prop_no As String = txtPropertyNo.Text
        Dim Qty As String = txtQty.Text
        Dim item As String = CBItems.Text
        Dim desc As String = cbDesc.Text
        Dim add_desc As String = txtAddDesc.Text
        Dim pro_type As String = cbPropertyType.Text
        Dim unit As String = cbUnit.Text
        Dim uprice As String = txtUnitPrice.Text
        Dim total_price As String = txtTotalPrice.Text
        Dim reorder_qty As String = txtReOrderQTY.Text
        Dim remarks As String = txtremarks.Text
        Dim OR_no As String = form1.txtOR.Text

        ' Any caption other than "New Stock Delivery" takes the update path: stock card entries
        ' get True as SaveStockCard's last argument, and the PO header check and header locking of
        ' the Else branch are skipped.
        If form1.Text <> "New Stock Delivery" Then
            ' Which records are written depends on which numbers are filled: both give an item, a
            ' stock card entry and a property; a property number alone gives only the property; a
            ' stock number alone gives item and stock card, with an empty property number on the
            ' item.
            If prop_no <> "" And stock_no <> "" Then
                Stock.SaveItem(stock_no, item, desc, unit, reorder_qty, pro_type, venue, "0", prop_no, po_num, remarks, total_price)
                Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)

                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no <> "" And stock_no = "" Then
                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no = "" And stock_no <> "" Then
                Stock.SaveItem(stock_no, item, desc, unit, reorder_qty, pro_type, venue, "0", "", po_num, remarks, total_price)
                Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)
            End If

            ' In edit mode the row being edited is marked by a red back colour; each red row is
            ' overwritten with the form values and its colour cleared, so the grid must have the
            ' row painted red before this save runs.
            If Me.Text = "Edit Item Details" Then
                For r = 0 To form1.dgDelivery.Rows.Count - 1
                    If form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Red Then
                        form1.dgDelivery.Rows(r).SetValues("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)
                        form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Empty

                    End If
                Next
            Else
                ' Several low-priced property units are split into one grid row per unit with
                ' quantity "1", each with its own sequential property number; Qty is a string and
                ' is compared to 1 numerically.
                If Qty > 1 And Val(uprice) < 15000 And cbProperty.CheckState = CheckState.Checked Then
                    ' The first 10 characters are kept as the prefix; the number is read from the
                    ' text before the first space with its first 11 characters removed, so the
                    ' character at index 10 is skipped. For example, if that text is 10 prefix
                    ' characters, one more character and 0042, and Qty is 3, the rows get the
                    ' prefix followed by -42, -43 and -44, the leading zeros lost in the Integer
                    ' conversion. A property number shorter than 10 characters makes Substring
                    ' throw, and a non-numeric tail makes the conversion throw.
                    Dim first_part As String = prop_no.Substring(0, 10)
                    Dim array() As String = prop_no.Split(" ")
                    Dim addText As String = array(0)

                    For j = 0 To Val(Qty) - 1
                        Dim strString As String
                        Dim intNumber As Integer

                        strString = addText
                        intNumber = strString.Remove(0, 11)

                        prop_no = first_part & "-" & (intNumber + j).ToString
                        form1.dgDelivery.Rows.Add("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, reorder_qty, "1", uprice, total_price, remarks)
                    Next
                Else
                    ' Otherwise the entry becomes a single grid row carrying the typed quantity.
                    form1.dgDelivery.Rows.Add("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, reorder_qty, Qty, uprice, total_price, remarks)
                End If
            End If
        Else
            ' When the new number contains (B), every grid row whose property number equals the
            ' number with (B) removed is renamed to that base followed by (A), both in
            ' tbl_property and in the grid. For example, entering X(B) while the grid holds X
            ' turns that row into X(A).
            If prop_no.Contains("(B)") Then
                Dim newprop As String = prop_no.Replace("(B)", "")
                Dim newpro As String = newprop & "(A)"
                For Each MyRow As DataGridViewRow In form1.dgDelivery.Rows
                    With MyRow

                        If .Cells("clmPropertyNo").Value = newprop Then
                            ' Single quotes are doubled so the values stay inside the SQL string
                            ' literals.
                            Dim SQL_Insert As String = "Update tbl_property set property_no = '" & newpro.Replace("'", "''") & _
                            "' where property_no = '" & newprop.Replace("'", "''") & "'"
                            EditDatabase(SQL_Insert)
                            .Cells("clmPropertyNo").Value = newpro
                        End If
                    End With
                Next
            End If

            ' The PO header is created only when no non-deleted tbl_po_details row has this PO
            ' number, so later items with the same PO reuse the existing header.
            Dim checkpo = LocalConnect("Select po_num from tbl_po_details where po_num = '" & po_num.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
            If checkpo.Rows.Count > 0 Then
            Else
                PO.SaveNewPODetails(po_num, date1, supp, officer, office, fund, user, IAR, OR_no, connstatus)
            End If

            If prop_no <> "" And stock_no <> "" Then
                Stock.SaveItem(stock_no, item, desc, unit, reorder_qty, pro_type, venue, "0", prop_no, po_num, remarks, total_price)
                ' On this first-entry path SaveStockCard gets False as its last argument, where
                ' the update path above passes True.
                Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)

                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no <> "" And stock_no = "" Then
                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no = "" And stock_no <> "" Then
                Stock.SaveItem(stock_no, item, desc, unit, reorder_qty, pro_type, venue, "0", "", po_num, remarks, total_price)
                Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)
            End If

            ' Here only the first red row is overwritten because the loop exits after it, whereas
            ' the update path above overwrites every red row.
            If Me.Text = "Edit Item Details" Then
                For r = 0 To form1.dgDelivery.Rows.Count - 1
                    If form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Red Then
                        form1.dgDelivery.Rows(r).SetValues("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)
                        form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Empty
                        Exit For
                    End If
                Next
            Else
                If Qty > 1 And Val(uprice) < 15000 And cbProperty.CheckState = CheckState.Checked Then
                    Dim first_part As String = prop_no.Substring(0, 10)
                    Dim array() As String = prop_no.Split(" ")
                    Dim addText As String = array(0)
                    For j = 0 To Val(Qty) - 1
                        Dim strString As String
                        Dim intNumber As Integer

                        strString = addText
                        intNumber = strString.Remove(0, 11)

                        prop_no = first_part & "-" & (intNumber + j).ToString
                        form1.dgDelivery.Rows.Add("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, _
                                                                   reorder_qty, "1", uprice, total_price, _
                                                                   remarks)
                    Next
                Else
                    form1.dgDelivery.Rows.Add("Edit", "Delete", stock_no, prop_no, item, desc, add_desc, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)

                End If
            End If

            ' Locks the delivery's header fields once an item has been saved on the first-entry
            ' path, so later items of this delivery are read with the same entity, date, fund, PO,
            ' supplier, office and officer; btnEdit is made visible at the same time.
            form1.txtEntity.Enabled = False
            form1.txtDate.Enabled = False
            form1.txtFund.Enabled = False
            form1.txtPO.Enabled = False
            form1.cbSupplier.Enabled = False
            form1.btnEdit.Visible = True
            form1.cbOffice.Enabled = False
            form1.cbOfficer.Enabled = False
        End If

        ' Clears the entry for the next item; setting the checkboxes to False fires their
        ' CheckedChanged handlers, which clear the quantity, property number and stock number
        ' again.
        CBItems.Text = ""
        cbDesc.Text = ""
        txtAddDesc.Text = ""
        cbPropertyType.Text = ""
        cbUnit.Text = ""
        txtUnitPrice.Text = ""
        txtTotalPrice.Text = ""
        txtReOrderQTY.Text = ""
        txtremarks.Text = ""
        txtPropertyNo.Text = ""
        txtStockNo.Text = ""
        txtQty.Text = ""
        txtQty.Enabled = True
        cbSupply.Checked = False
        txtReOrderQTY.Enabled = False
        txtStockNo.Enabled = False
        cbProperty.Checked = False
        txtPropertyNo.Enabled = False
        txtAddDesc.Enabled = False
        cbPropertyType.Enabled = False
    End Sub

    ''' <summary>
    ''' Same structure as SaveForm but keyed on this dialog's caption, where "New Stock Item" means
    ''' first entry, and with a branch on OnlineServerConn: when it returns True the change goes to
    ''' SaveItemsOnline, otherwise to SaveTempItems with "Add". The grid rows it writes use "Remove"
    ''' as the second button text.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'Code to save item in the table

        If cbSupply.Checked = True And cbProperty.Checked = True Then
            ' Compared with SaveForm, an extra description made only of spaces is also rejected
            ' when both boxes are checked.
            If txtPropertyNo.Text = "" Or txtStockNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" _
            Or txtAddDesc.Text = "" Or cbPropertyType.Text = "" Or txtAddDesc.Text.Trim = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        ElseIf cbSupply.Checked = True And cbProperty.Checked = False Then
            If txtStockNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        Else
            If txtPropertyNo.Text = "" Or txtQty.Text = "" Or txtUnitPrice.Text = "" _
            Or txtAddDesc.Text = "" Or cbPropertyType.Text = "" Then
                MsgBox("Please fill-up the form properly. Cannot save item with incomplete details.", MsgBoxStyle.Information, "Save Failed")
                Exit Sub
            End If
        End If

        Dim venue As String = form1.txtEntity.Text
        Dim fund As String = form1.txtFund.Text
        Dim supp As String = form1.cbSupplier.Text
        Dim date1 As String = form1.txtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
        Dim officer As String = form1.cbOfficer.Text
        Dim office As String = form1.cbOffice.Text
        Dim po_num As String = form1.txtPO.Text
        Dim IAR As String = form1.txtIAR.Text
        Dim user As String = frmMain.lblUsername.Text


        Dim stock_no As String = txtStockNo.Text
        Dim prop_no As String = txtPropertyNo.Text
        Dim Qty As String = txtQty.Text
        Dim item As String = CBItems.Text
        Dim desc As String = cbDesc.Text
        Dim add_desc As String = txtAddDesc.Text
        Dim pro_type As String = cbPropertyType.Text
        Dim unit As String = cbUnit.Text
        Dim uprice As String = txtUnitPrice.Text
        Dim total_price As String = txtTotalPrice.Text
        Dim reorder_qty As String = txtReOrderQTY.Text
        Dim remarks As String = txtremarks.Text
        Dim OR_no As String = form1.txtOR.Text

        Dim connstatus As String = frmMain.tssNetStatus.Text


        ' SaveItem runs before any branch, with the typed quantity as its eighth argument, where
        ' SaveForm passes "0".
        Stock.SaveItem(stock_no, item, desc, unit, reorder_qty, pro_type, venue, Qty, prop_no, po_num, remarks, total_price)

        ' Reads the quantity already on a non-deleted stock card row for this PO and stock number,
        ' if any, to work out the change passed to SaveTempItems or SaveItemsOnline.
        Dim updatesql As String = "Select qty from tbl_stockcard where po_num = '" & po_num.Replace("'", "''") & "' and stock_no = '" & stock_no.Replace("'", "''") & "' and is_deleted <> 1"
        Dim stocktableS As DataTable = LocalConnect(updatesql)
        ' Static, so temp_qty keeps its value between clicks; every branch below assigns it before
        ' it is used, so no earlier value reaches a save.
        Static temp_qty As Integer
        ' No earlier stock card row: the full typed quantity is the change.
        If stocktableS.Rows.Count < 1 Then
            temp_qty = Val(Qty)
            If stock_no <> "" And prop_no = "" Then
                If OnlineServerConn() = True Then
                Else
                End If
            ElseIf stock_no = "" And prop_no <> "" Then
            ElseIf stock_no <> "" And prop_no <> "" Then
            End If
        Else
            ' An existing row for a stock-only item: the change is the difference, e.g. 10 already
            ' recorded and 14 typed gives temp_qty 4, and a lower typed value gives a negative
            ' change. Only the first matching row's quantity is read.
            If prop_no = "" Then
                Dim real_qty As Integer = Val(stocktableS.Rows.Item(0).Item(0).ToString)
                temp_qty = Val(Qty) - real_qty
                If stock_no <> "" And prop_no = "" Then
                    If OnlineServerConn() = True Then
                    Else
                    End If
                ElseIf stock_no = "" And prop_no <> "" Then
                ElseIf stock_no <> "" And prop_no <> "" Then

                End If
            Else
                ' With a property number the full typed quantity is used even when a stock card
                ' row exists.
                temp_qty = Val(Qty)
            End If
        End If

        ' Any caption other than "New Stock Item" takes the update path: SaveStockCard gets True
        ' as its last argument and there is no PO header check or header locking.
        If Me.Text <> "New Stock Item" Then
            If prop_no <> "" And stock_no <> "" Then
                ' When OnlineServerConn returns False the stock card is saved, the change goes to
                ' SaveTempItems with "Add", and the user is told to upload the changes from the
                ' settings menu; when it returns True the change goes to SaveItemsOnline instead.
                ' Either way the property record follows.
                If OnlineServerConn() = False Then
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)
                    Stock.SaveTempItems(stock_no, temp_qty, "Add")
                    MsgBox("Changes not saved online. Please check your internet connection and try uploading changes in the settings menu.", MsgBoxStyle.Information, "Item Saved Locally")
                Else
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)
                    Stock.SaveItemsOnline(stock_no, temp_qty, desc, item, pro_type, unit)
                End If

                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no <> "" And stock_no = "" Then
                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no = "" And stock_no <> "" Then
                If OnlineServerConn() = False Then
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)
                    Stock.SaveTempItems(stock_no, temp_qty, "Add")
                    MsgBox("Changes not saved online. Please check your internet connection and try uploading changes in the settings menu.", MsgBoxStyle.Information, "Item Saved Locally")
                Else
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, True)
                    Stock.SaveItemsOnline(stock_no, temp_qty, desc, item, pro_type, unit)
                End If
            End If

            ' Overwrites each red row with the edited values and clears its colour.
            If Me.Text = "Edit Item Details" Then
                For r = 0 To form1.dgDelivery.Rows.Count - 1
                    If form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Red Then
                        form1.dgDelivery.Rows(r).SetValues("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)
                        form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Empty

                    End If
                Next
            Else
                ' Same split of low-priced property units into per-unit rows with sequential
                ' numbers as in SaveForm, each row with quantity "1" and the unit price in both
                ' price columns.
                If Qty > 1 And Val(uprice) < 15000 And cbProperty.CheckState = CheckState.Checked Then
                    Dim first_part As String = prop_no.Substring(0, 10)
                    Dim array() As String = prop_no.Split(" ")
                    Dim addText As String = array(0)

                    For j = 0 To Val(Qty) - 1
                        Dim strString As String
                        Dim intNumber As Integer

                        strString = addText
                        intNumber = strString.Remove(0, 11)

                        prop_no = first_part & "-" & (intNumber + j).ToString
                        form1.dgDelivery.Rows.Add("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                   reorder_qty, "1", uprice, uprice, _
                                                                   remarks)
                    Next
                Else
                    form1.dgDelivery.Rows.Add("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                   reorder_qty, Qty, uprice, total_price, remarks)

                End If
            End If

        Else
            ' Same (B)/(A) renaming of an existing grid row and tbl_property record as in
            ' SaveForm.
            If prop_no.Contains("(B)") Then
                Dim newprop As String = prop_no.Replace("(B)", "")
                Dim newpro As String = newprop & "(A)"
                For Each MyRow As DataGridViewRow In form1.dgDelivery.Rows
                    With MyRow

                        If .Cells("clmPropertyNo").Value = newprop Then
                            Dim SQL_Insert As String = "Update tbl_property set property_no = '" & newpro.Replace("'", "''") & _
                            "' where property_no = '" & newprop.Replace("'", "''") & "'"
                            EditDatabase(SQL_Insert)
                            .Cells("clmPropertyNo").Value = newpro
                        End If
                    End With
                Next
            End If

            ' Same PO header check as in SaveForm; connstatus is passed along to SaveNewPODetails.
            Dim checkpo = LocalConnect("Select po_num from tbl_po_details where po_num = '" & po_num.Replace("'", "''") & "' and tbl_po_details.is_deleted = 0")
            If checkpo.Rows.Count > 0 Then
            Else
                PO.SaveNewPODetails(po_num, date1, supp, officer, office, fund, user, IAR, OR_no, connstatus)
            End If

            If prop_no <> "" And stock_no <> "" Then
                ' First-entry path: SaveStockCard gets False as its last argument, and offline
                ' saves go to SaveTempItems while online ones go to SaveItemsOnline.
                If OnlineServerConn() = False Then
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)
                    Stock.SaveTempItems(stock_no, Qty, "Add")
                Else
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)
                    Stock.SaveItemsOnline(stock_no, temp_qty, desc, item, pro_type, unit)
                End If
                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no <> "" And stock_no = "" Then
                PropertyType.SaveNewProperty(item, desc, pro_type, prop_no, stock_no, Qty, unit, date1, add_desc, total_price, po_num, remarks, fund, frmMain.tssCampus.Text)
            ElseIf prop_no = "" And stock_no <> "" Then
                If OnlineServerConn() = False Then
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)
                    Stock.SaveTempItems(stock_no, temp_qty, "Add")
                    MsgBox("Changes not saved online. Please check your internet connection and try uploading changes in the settings menu.", MsgBoxStyle.Information, "Item Saved Locally")
                Else
                    Stock.SaveStockCard(stock_no, Qty, uprice, remarks, frmMain.lblUsername.Text, total_price, date1, po_num, prop_no, False)
                    Stock.SaveItemsOnline(stock_no, temp_qty, desc, item, pro_type, unit)
                End If
            End If

            ' Only the first red row is overwritten because the loop exits after it.
            If Me.Text = "Edit Item Details" Then
                For r = 0 To form1.dgDelivery.Rows.Count - 1
                    If form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Red Then
                        form1.dgDelivery.Rows(r).SetValues("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)
                        form1.dgDelivery.Rows(r).DefaultCellStyle.BackColor = Color.Empty
                        Exit For
                    End If
                Next
            Else
                ' Per-unit split with sequential property numbers, as on the update path.
                If Qty > 1 And Val(uprice) < 15000 And cbProperty.CheckState = CheckState.Checked Then
                    Dim first_part As String = prop_no.Substring(0, 10)
                    Dim array() As String = prop_no.Split(" ")
                    Dim addText As String
                    addText = array(0)
                    For j = 0 To Val(Qty) - 1
                        Dim strString As String = addText
                        Dim intNumber As Integer = strString.Remove(0, 11)

                        prop_no = first_part & "-" & (intNumber + j).ToString
                        form1.dgDelivery.Rows.Add("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                   reorder_qty, "1", uprice, uprice, _
                                                                   remarks)
                    Next
                Else
                    form1.dgDelivery.Rows.Add("Edit", "Remove", stock_no, prop_no, item, desc, add_desc, pro_type, pro_type, unit, _
                                                                    reorder_qty, Qty, uprice, total_price, remarks)

                End If
            End If

            ' Header locking here also covers the IAR and OR fields, which SaveForm leaves
            ' enabled.
            form1.txtEntity.Enabled = False
            form1.txtDate.Enabled = False
            form1.txtFund.Enabled = False
            form1.txtPO.Enabled = False
            form1.cbSupplier.Enabled = False
            form1.btnEdit.Visible = True
            form1.cbOffice.Enabled = False
            form1.cbOfficer.Enabled = False
            form1.txtIAR.Enabled = False
            form1.txtOR.Enabled = False
        End If

        ' Reset for the next entry: re-enables the item, description, unit and checkbox controls,
        ' clears every field and dropdown, then reloads the lists below; clearing the checkboxes
        ' fires their handlers.
        cbDesc.Enabled = True
        CBItems.Enabled = True
        txtStockNo.Enabled = True
        cbSupply.Enabled = True
        cbProperty.Enabled = True
        cbUnit.Enabled = True
        frmNewDelivery.dgDelivery.Enabled = True
        _myCBIndex = txtStockNo.SelectedIndex
        CBItems.Text = ""
        CBItems.Items.Clear()
        cbDesc.Text = ""
        cbDesc.Items.Clear()
        txtAddDesc.Text = ""
        cbPropertyType.Text = ""
        cbPropertyType.Items.Clear()
        cbUnit.Text = ""
        cbUnit.Items.Clear()
        txtUnitPrice.Text = ""
        txtTotalPrice.Text = ""
        txtTotalPrice.Enabled = False
        txtReOrderQTY.Text = ""
        txtremarks.Text = ""
        txtPropertyNo.Text = ""
        txtStockNo.Text = ""
        txtStockNo.Items.Clear()
        txtQty.Text = ""
        txtQty.Enabled = True
        txtPropertyNo.Enabled = False
        cbPropertyType.Enabled = True
        txtAddDesc.Enabled = False
        txtStockNo.Enabled = False
        txtReOrderQTY.Enabled = False
        cbProperty.Checked = False
        cbSupply.Checked = False

        ' Property types with item_type 'PPE' fill cbPropertyType, while units and non-empty stock
        ' numbers of non-deleted items fill their dropdowns.
        Dim pType As DataTable = LocalConnect("Select no as 'Code No.', type as 'Property Type' from tbl_property_type where is_deleted = 0 and item_type = 'Supply'")

        Dim itemS As DataTable = LocalConnect("Select distinct stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
        Dim itemU As DataTable = LocalConnect("Select distinct unit from tbl_items where is_deleted = 0")

        Dim ball2 As DataTable = LocalConnect("Select type from tbl_property_type where item_type = 'PPE'")
        For Each dtRow As DataRow In ball2.Rows()
            cbPropertyType.Items.Add(dtRow(0))
        Next

        For Each dtRow As DataRow In itemU.Rows()
            cbUnit.Items.Add(dtRow(0).ToString)
        Next

        For Each dtRow As DataRow In itemS.Rows()
            txtStockNo.Items.Add(dtRow(0))
        Next

        ' The item list is the union of non-deleted items that have a stock number and all
        ' property ppe names, led by an empty entry; any exception is swallowed, leaving the list
        ' as far as it got.
        Try
            CBItems.Items.Clear()
            Dim itemTable As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0 and stock_no <> '' union select tbl_property.ppe from tbl_property")
            CBItems.Items.Add("")
            For Each dtRow As DataRow In itemTable.Rows()
                Dim A As String = dtRow(0).ToString
                CBItems.Items.Add(A)
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Choosing an item first unchecks both checkboxes, whose handlers clear the quantity, property
    ''' number and stock number, then loads the descriptions recorded for that item into cbDesc.
    ''' </summary>
    Private Sub CBItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBItems.SelectedIndexChanged
        cbSupply.Checked = False
        cbProperty.Checked = False

        Try
            Dim item As String = CBItems.Text
            ' Single quotes in the item are doubled, and the UNION merges matching descriptions
            ' from tbl_items and tbl_property without duplicates.
            Dim itemTable As DataTable = LocalConnect("Select distinct items, description from tbl_items where is_deleted = 0 and items = '" & item.Replace("'", "''") & "' union 
                                                        select tbl_property.ppe, tbl_property.desc from tbl_property where tbl_property.ppe = '" & item.Replace("'", "''") & "'")
            cbDesc.Items.Clear()
            cbDesc.Text = ""
            If CBItems.Text = "" And cbSupply.Checked = True Then
                txtStockNo.Enabled = True
                txtReOrderQTY.Enabled = True
            Else
                For Each dtRow As DataRow In itemTable.Rows()
                    cbDesc.Items.Add(dtRow(1))
                Next
            End If
        Catch

        End Try
    End Sub

    Private Sub cbDesc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDesc.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Each quantity change recomputes the total and, for property items, a fresh property number:
    ''' a unit price of 15000 or more uses NewPropertyNo and a lower one TestNewSemiProNo, both
    ''' given the delivery's date, fund and PO plus the type, quantity, item and description.
    ''' </summary>
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles txtQty.TextChanged
        Dim dupTable2 As DataTable = PropertyClass.DisplayProNo(CBItems.Text.Trim, cbDesc.Text.Trim, txtAddDesc.Text.Trim, txtUnitPrice.Text)
        Dim rowcount2 As Integer = dupTable2.Rows.Count
        If cbProperty.Checked = True Then

            If Val(txtUnitPrice.Text) >= 15000 Then
                Dim propno As String = PropertyClass.NewPropertyNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                   CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno
            Else
                Dim propno1 As String = PropertyClass.TestNewSemiProNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                                                  CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno1
            End If
            ' Val reads the leading number and treats blank text as 0, e.g. quantity 3 and price
            ' 120.5 give 361.5; the new total raises txtTotalPrice_TextChanged, which finds the
            ' product matching and leaves the unit price alone.
            txtTotalPrice.Text = Val(txtQty.Text) * Val(txtUnitPrice.Text)
        Else
            txtTotalPrice.Text = Val(txtQty.Text) * Val(txtUnitPrice.Text)
        End If

    End Sub

    ''' <summary>
    ''' In edit mode only the total is recomputed, so an edited item keeps its property number.
    ''' </summary>
    Private Sub txtUnitPrice_TextChanged(sender As Object, e As EventArgs) Handles txtUnitPrice.TextChanged
        If cbProperty.Checked = True And Me.Text <> "Edit Item Details" Then
            Dim dupTable2 As DataTable = PropertyClass.DisplayProNo(CBItems.Text.Trim, cbDesc.Text.Trim, txtAddDesc.Text.Trim, txtUnitPrice.Text)
            Dim rowcount2 As Integer = dupTable2.Rows.Count
            If Val(txtUnitPrice.Text) >= 15000 Then
                ' From 15000 upward the quantity is forced to 1 and locked; this assignment raises
                ' txtQty_TextChanged, which generates a number of its own before the one below
                ' overwrites it.
                txtQty.Text = 1
                txtQty.Enabled = False
                Dim propno As String = PropertyClass.NewPropertyNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                   CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno
            Else
                Dim propno1 As String = PropertyClass.TestNewSemiProNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                       CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno1
            End If
            txtTotalPrice.Text = Val(txtQty.Text) * Val(txtUnitPrice.Text)
        Else
            txtTotalPrice.Text = Val(txtQty.Text) * Val(txtUnitPrice.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checking the property box enables the extra description and type, forces quantity 1 when the
    ''' price is 15000 or more, and calls the property-type handler to fill the stock and property
    ''' numbers; unchecking clears the quantity and property number.
    ''' </summary>
    Private Sub cbProperty_CheckedChanged(sender As Object, e As EventArgs) Handles cbProperty.CheckedChanged
        If cbProperty.Checked = True Then
            txtAddDesc.Enabled = True
            cbPropertyType.Enabled = True
            If Val(txtUnitPrice.Text) < 15000 Then
            Else
                txtQty.Text = 1
                txtQty.Enabled = False
            End If
            cbPropertyType_SelectedIndexChanged(sender, e)
        Else
            txtAddDesc.Enabled = False
            txtQty.Text = ""
            txtPropertyNo.Text = ""
            txtQty.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Checking the supply box enables the stock number and reorder fields and calls the
    ''' property-type handler to look up or issue a stock number; unchecking clears the stock
    ''' number.
    ''' </summary>
    Private Sub cbSupply_CheckedChanged(sender As Object, e As EventArgs) Handles cbSupply.CheckedChanged
        If cbSupply.Checked = True Then
            txtStockNo.Enabled = True
            txtReOrderQTY.Enabled = True
            cbPropertyType_SelectedIndexChanged(sender, e)
        Else
            txtStockNo.Enabled = False
            cbPropertyType.Enabled = True
            txtStockNo.ResetText()
            txtReOrderQTY.Enabled = False
            If CBItems.Text <> "" Then
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills stock number, unit and reorder quantity for the chosen item, description and type, or
    ''' issues a new stock number when none matches, then generates a property number if the
    ''' property box is checked and none is shown yet; in edit mode it does nothing.
    ''' </summary>
    Private Sub cbPropertyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPropertyType.SelectedIndexChanged
        ' Static, so the last looked-up stock number and type persist between calls; both are
        ' overwritten from each matched row before use.
        Static sno As String
        Static pro_type As String
        If Me.Text = "Edit Item Details" Then
            Exit Sub
        Else
            If cbSupply.Checked = True Then

                ' Without a description or extra description there is nothing to look up, and this
                ' Exit Sub also skips the property number step at the end.
                If cbDesc.Text = "" And txtAddDesc.Text.Trim = "" Then
                    Exit Sub
                Else
                    Dim desc As String = cbDesc.Text
                    Dim item As String = CBItems.Text
                    Dim pro_type1 As String = cbPropertyType.Text
                    ' Matches non-deleted items by item, description and type, unioned with
                    ' property rows for the item and description that have no stock number;
                    ' columns 1, 5, 6 and 7 hold unit, stock number, reorder quantity and type.
                    Dim itemTable As DataTable = LocalConnect("Select distinct tbl_items.qty , tbl_items.unit, tbl_items.items, tbl_items.description, '', tbl_items.stock_no, 
                                                    tbl_items.reorder_qty, tbl_items.type, tbl_property.pro_type from tbl_items left join tbl_property on 
                                                    tbl_items.items = tbl_property.ppe and tbl_items.description = tbl_property.desc where 
                                                    tbl_items.is_deleted = 0 having tbl_items.items = '" & item.Replace("'", "''") & "' and 
                                                    tbl_items.description = '" & desc.Replace("'", "''") & "' and tbl_items.type = '" & pro_type1.Replace("'", "''") & "' union 
                                                    Select tbl_property.qty, tbl_property.unit, tbl_property.ppe, tbl_property.desc, tbl_property.add_desc, '', '', '', 
                                                    tbl_property.pro_type from tbl_property where tbl_property.ppe =  '" & item.Replace("'", "''") & "' and 
                                                    tbl_property.desc = '" & desc.Replace("'", "''") & "' and tbl_property.stock_no = ''")
                    If itemTable.Rows.Count > 0 And Me.Text <> "Edit Item Details" Then
                        ' Each row is written to the fields in turn, so with several matches the
                        ' last row wins; a property-only row contributes empty stock number, type
                        ' and reorder quantity.
                        For Each dtRow As DataRow In itemTable.Rows()
                            sno = dtRow(5).ToString
                            pro_type = dtRow(7).ToString
                            cbPropertyType.Text = pro_type
                            txtStockNo.Text = sno
                            cbUnit.Text = dtRow(1).ToString
                            txtReOrderQTY.Text = dtRow(6).ToString
                        Next
                    Else
                        If itemTable.Rows.Count = 1 Then
                        Else
                            ' No match: the code number of the chosen type is looked up and passed
                            ' to Stock.StockNo for a new stock number; an unknown type exits
                            ' without a stock number and also skips the property number step.
                            Dim pType As DataTable = LocalConnect("SELECT no FROM tbl_property_type WHERE type = '" & pro_type1.Replace("'", "''") & "'")
                            If pType.Rows.Count < 1 Then Exit Sub
                            Dim codeNo As String = pType.Rows(0).Item(0).ToString
                            Dim stockNew As String = Stock.StockNo(codeNo)
                            txtStockNo.Text = stockNew
                            txtReOrderQTY.Text = ""

                        End If
                    End If
                End If


            End If
        End If
        ' A property number is generated only while the box is empty, so an existing number
        ' survives type changes; the 15000 threshold picks the generator as in the quantity
        ' handler.
        If cbProperty.Checked = True And txtPropertyNo.Text = "" Then
            Dim dupTable2 As DataTable = PropertyClass.DisplayProNo(CBItems.Text.Trim, cbDesc.Text.Trim, txtAddDesc.Text.Trim, txtUnitPrice.Text)
            Dim rowcount2 As Integer = dupTable2.Rows.Count
            If Val(txtUnitPrice.Text) >= 15000 Then
                Dim propno As String = PropertyClass.NewPropertyNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                   CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno
            Else
                Dim propno1 As String = PropertyClass.TestNewSemiProNo(form1.txtDate.Value, form1.txtFund.Text, cbPropertyType.Text, txtQty.Text, _
                                                                       CBItems.Text, cbDesc.Text, form1.txtPO.Text)
                txtPropertyNo.Text = propno1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking an existing stock number fills the item, description, unit, reorder quantity and
    ''' type from the first matching row, ticks the supply box, ticks the property box when the item
    ''' is linked to a property, and rejects a non-property duplicate already on the grid.
    ''' </summary>
    Private Sub txtStockNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtStockNo.SelectedIndexChanged
        Static pro_type As String
        Static add_desc As String
        If txtStockNo.Text = "" Or (Me.Text = "Edit Item Details") Then
            Exit Sub
        Else
            Dim sno As String = txtStockNo.Text
            ' Non-deleted items with this stock number, left-joined to property rows with the same
            ' item and description, unioned with property rows carrying this stock number; column
            ' 8 is the linked property type, empty when the join finds none.
            Dim item As DataTable = LocalConnect("Select distinct tbl_items.qty , tbl_items.unit, tbl_items.items, tbl_items.description, '', tbl_items.stock_no, 
                                                    tbl_items.reorder_qty, tbl_items.type, tbl_property.pro_type from tbl_items left join tbl_property on 
                                                    tbl_items.items = tbl_property.ppe and tbl_items.description = tbl_property.desc where 
                                                    tbl_items.is_deleted = 0 having tbl_items.stock_no = '" & sno.Replace("'", "''") & "' union 
                                                    Select tbl_property.qty, tbl_property.unit, tbl_property.ppe, tbl_property.desc, tbl_property.add_desc, '', '', '', 
                                                    tbl_property.pro_type from tbl_property where tbl_property.stock_no = '" & sno.Replace("'", "''") & "' and is_deleted = '0'")


            If item.Rows.Count > 0 Then
                For Each dtRow As DataRow In item.Rows()
                    pro_type = dtRow(8).ToString
                    txtAddDesc.Text = add_desc
                    cbUnit.Text = dtRow(1).ToString
                    txtReOrderQTY.Text = dtRow(6).ToString
                    cbPropertyType.Text = dtRow(7).ToString
                    Me.CBItems.Text = dtRow(2).ToString
                    Me.cbDesc.Text = dtRow(3).ToString
                    Exit For
                Next
                ' sno is the text just searched and is non-empty here, so the supply box always
                ' ends up ticked; ticking it when it was unticked fires cbSupply_CheckedChanged
                ' and, through it, the property-type handler.
                If sno <> "" Then
                    cbSupply.Checked = True
                    txtStockNo.Enabled = True
                    txtReOrderQTY.Enabled = True
                End If
                ' A linked property type marks the item as a property, so the property box is
                ' ticked and the extra description and type are enabled.
                If pro_type <> "" Then
                    cbProperty.Checked = True
                    txtPropertyNo.Enabled = False
                    txtAddDesc.Enabled = True
                    cbPropertyType.Enabled = True
                End If
                ' The duplicate check runs while the unit price is below 15000, including when it
                ' is still blank; a grid row with the same stock number in column 2 and an empty
                ' property number in column 3 triggers the message and a full reset of the entry.
                If Val(txtUnitPrice.Text) < 15000 Then
                    For x = 0 To form1.dgDelivery.RowCount - 1
                        If form1.dgDelivery.Item(2, x).Value.ToString = txtStockNo.Text And form1.dgDelivery.Item(3, x).Value = "" Then
                            MsgBox("Item already exist in the items table. Please close the new item entry and edit the item to merge the item's quantity.", MsgBoxStyle.Information, "Duplicate Item Detected.")
                            txtStockNo.Text = String.Empty
                            CBItems.Text = ""
                            cbDesc.Text = ""
                            txtAddDesc.Text = ""
                            cbPropertyType.Text = ""
                            cbUnit.Text = ""
                            txtUnitPrice.Text = ""
                            txtTotalPrice.Text = ""
                            txtReOrderQTY.Text = ""
                            txtremarks.Text = ""
                            txtPropertyNo.Text = ""
                            txtStockNo.Text = ""
                            txtQty.Text = ""
                            txtReOrderQTY.Text = ""
                            txtQty.Enabled = True
                            cbSupply.Checked = False
                            txtReOrderQTY.Enabled = False
                            txtStockNo.Enabled = False
                            cbProperty.Checked = False
                            txtPropertyNo.Enabled = False
                            txtAddDesc.Enabled = False
                            cbPropertyType.Enabled = False
                            Exit For
                        End If
                    Next
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typing a total works the unit price back out, e.g. quantity 4 and total 100 give 25. When
    ''' the total was set by the quantity or price handlers the product already matches and it
    ''' exits, which stops the handlers from re-triggering each other; with no quantity it also
    ''' exits.
    ''' </summary>
    Private Sub txtTotalPrice_TextChanged(sender As Object, e As EventArgs) Handles txtTotalPrice.TextChanged
        If txtQty.Text = "" OrElse Val(txtQty.Text) * Val(txtUnitPrice.Text) = Val(txtTotalPrice.Text) Then
            Exit Sub
        Else
            txtUnitPrice.Text = Val(txtTotalPrice.Text) / Val(txtQty.Text)
        End If

    End Sub

    ''' <summary>
    ''' Blocks the listed symbols, space, Enter and letters; digits, the decimal point and other
    ''' characters still get through, and since '-' and '+' are blocked, a sign cannot be typed.
    ''' </summary>
    Private Sub txtUnitPrice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnitPrice.KeyPress
        Dim UnitPriceAllowed As String = "'~`{}^¨|°¬+-[]^¨"
        If InStr(UnitPriceAllowed, e.KeyChar) > 0 OrElse e.KeyChar = " " Then
            e.Handled = True
        End If
        If e.KeyChar = " " OrElse e.KeyChar = ChrW(13) Then 'Enter
            e.Handled = True
        ElseIf Char.IsLetter(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same filter for the quantity, so a decimal point is still accepted there.
    ''' </summary>
    Private Sub txtQty_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQty.KeyPress
        Dim QtyAllowed As String = "'~`{}^¨|°¬+-[]^¨"
        If InStr(QtyAllowed, e.KeyChar) > 0 OrElse e.KeyChar = " " Then
            e.Handled = True
        End If
        If e.KeyChar = " " OrElse e.KeyChar = ChrW(13) Then 'Enter
            e.Handled = True
        ElseIf Char.IsLetter(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Edit mode fills the lists and locks item, description, unit and the property box, leaving
    ''' the stock number and supply box enabled; other modes reset every field and fill the lists as
    ''' after a save.
    ''' </summary>
    Private Sub frmNewStocks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(cbProperty, "If this checkbox is selected, you must enter the PPE individually to generate unique property number per PPE.")
        ToolTip1.SetToolTip(txtAddDesc, "Unique identifier for the property (e.g. Serial Number, Product Number, Dimension, Color, etc).")
        ToolTip1.SetToolTip(btnSave, "Save Record")

        txtPropertyNo.Enabled = False
        txtStockNo.Items.Clear()

        cbPropertyType.Items.Clear()
        cbDesc.Items.Clear()
        CBItems.Items.Clear()
        cbUnit.Items.Clear()

        If Me.Text = "Edit Item Details" Then

            Dim pType As DataTable = LocalConnect("Select no as 'Code No.', type as 'Property Type' from tbl_property_type where is_deleted = 0 and item_type = 'Supply'")

            Dim itemS As DataTable = LocalConnect("Select distinct stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
            Dim itemU As DataTable = LocalConnect("Select distinct unit from tbl_items where is_deleted = 0")

            Dim ball2 As DataTable = LocalConnect("Select type from tbl_property_type where item_type = 'PPE'")
            For Each dtRow As DataRow In ball2.Rows()
                cbPropertyType.Items.Add(dtRow(0))
            Next

            For Each dtRow As DataRow In itemU.Rows()
                cbUnit.Items.Add(dtRow(0).ToString)
            Next

            ' In edit mode the stock-number list starts with an empty entry, as the item list
            ' does.
            txtStockNo.Items.Add("")
            For Each dtRow As DataRow In itemS.Rows()
                txtStockNo.Items.Add(dtRow(0))
            Next

            Try
                CBItems.Items.Clear()
                Dim itemTable As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0 and stock_no <> '' union select tbl_property.ppe from tbl_property")
                CBItems.Items.Add("")
                For Each dtRow As DataRow In itemTable.Rows()
                    Dim A As String = dtRow(0).ToString
                    CBItems.Items.Add(A)
                Next
            Catch
            End Try

            cbDesc.Enabled = False
            CBItems.Enabled = False

            txtStockNo.Enabled = True
            cbSupply.Enabled = True
            cbProperty.Enabled = False
            cbUnit.Enabled = False
        Else
            cbDesc.Enabled = True
            CBItems.Enabled = True
            txtStockNo.Enabled = True
            cbSupply.Enabled = True
            cbProperty.Enabled = True
            cbUnit.Enabled = True
            frmNewDelivery.dgDelivery.Enabled = True
            _myCBIndex = txtStockNo.SelectedIndex
            CBItems.Text = ""
            CBItems.Items.Clear()
            cbDesc.Text = ""
            cbDesc.Items.Clear()
            txtAddDesc.Text = ""
            cbPropertyType.Text = ""
            cbPropertyType.Items.Clear()
            cbUnit.Text = ""
            cbUnit.Items.Clear()
            txtUnitPrice.Text = ""
            txtTotalPrice.Text = ""
            txtTotalPrice.Enabled = False
            txtReOrderQTY.Text = ""
            txtremarks.Text = ""
            txtPropertyNo.Text = ""
            txtStockNo.Text = ""
            txtStockNo.Items.Clear()
            txtQty.Text = ""
            txtQty.Enabled = True
            txtPropertyNo.Enabled = False
            txtAddDesc.Enabled = False
            txtStockNo.Enabled = False
            txtReOrderQTY.Enabled = False
            cbProperty.Checked = False
            cbSupply.Checked = False

            Dim pType As DataTable = LocalConnect("Select no as 'Code No.', type as 'Property Type' from tbl_property_type where is_deleted = 0 and item_type = 'Supply'")

            Dim itemS As DataTable = LocalConnect("Select distinct stock_no from tbl_items where is_deleted = 0 and stock_no <> ''")
            Dim itemU As DataTable = LocalConnect("Select distinct unit from tbl_items where is_deleted = 0")

            Dim ball2 As DataTable = LocalConnect("Select type from tbl_property_type where item_type = 'PPE'")
            For Each dtRow As DataRow In ball2.Rows()
                cbPropertyType.Items.Add(dtRow(0))
            Next

            For Each dtRow As DataRow In itemU.Rows()
                cbUnit.Items.Add(dtRow(0).ToString)
            Next

            For Each dtRow As DataRow In itemS.Rows()
                txtStockNo.Items.Add(dtRow(0))
            Next

            Try
                CBItems.Items.Clear()
                Dim itemTable As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0 and stock_no <> '' union select tbl_property.ppe from tbl_property")
                CBItems.Items.Add("")
                For Each dtRow As DataRow In itemTable.Rows()
                    Dim A As String = dtRow(0).ToString
                    CBItems.Items.Add(A)
                Next
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter adds typed text that matches no dropdown entry exactly to the autocomplete source, and
    ''' Delete removes the current text from it.
    ''' </summary>
    Private Sub CBItems_KeyDown(sender As Object, e As KeyEventArgs) Handles CBItems.KeyDown
        Dim itemList As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0 and stock_no <> ''")
        Dim itemsList As New List(Of String)
        For Each dr As DataRow In itemList.Rows
            itemsList.Add(dr.ToString)
        Next
        If e.KeyCode = Keys.Enter Then
            If CBItems.FindStringExact(CBItems.Text) = -1 Then
                CBItems.AutoCompleteCustomSource.Add(CBItems.Text)
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            Dim coll As AutoCompleteStringCollection = CBItems.AutoCompleteCustomSource
            coll.Remove(CBItems.Text)
            CBItems.AutoCompleteCustomSource = coll
        End If
    End Sub

    ''' <summary>
    ''' Text typed freely that matches no entry exactly is added to the dropdown when focus leaves,
    ''' so it can be picked again while the dialog stays open.
    ''' </summary>
    Private Sub CBItems_LostFocus(sender As Object, e As EventArgs) Handles CBItems.LostFocus
        Dim itemList As DataTable = LocalConnect("Select distinct items from tbl_items where is_deleted = 0 and stock_no <> ''")
        Dim itemsList As New List(Of String)
        For Each dr As DataRow In itemList.Rows
            itemsList.Add(dr.Item(0).ToString)
        Next

        If CBItems.FindStringExact(CBItems.Text) = -1 Then
            CBItems.Items.Add(CBItems.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same as for items: a typed unit not in the list is added to the dropdown on leaving.
    ''' </summary>
    Private Sub cbUnit_LostFocus(sender As Object, e As EventArgs) Handles cbUnit.LostFocus
        Dim itemList As DataTable = LocalConnect("Select distinct unit from tbl_items where is_deleted = 0")
        Dim itemsList As New List(Of String)
        For Each dr As DataRow In itemList.Rows
            itemsList.Add(dr.Item(0).ToString)
        Next

        If cbUnit.FindStringExact(cbUnit.Text) = -1 Then
            cbUnit.Items.Add(cbUnit.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same as for items: a typed stock number not in the list is added to the dropdown on leaving.
    ''' </summary>
    Private Sub txtStockNo_LostFocus(sender As Object, e As EventArgs) Handles txtStockNo.LostFocus
        Dim itemList As DataTable = LocalConnect("Select distinct stock_no from tbl_items where is_deleted = 0 and stock_no <> ''or stock_no is null")
        Dim itemsList As New List(Of String)
        For Each dr As DataRow In itemList.Rows
            itemsList.Add(dr.Item(0).ToString)
        Next

        If txtStockNo.FindStringExact(txtStockNo.Text) = -1 Then
            txtStockNo.Items.Add(txtStockNo.Text)
        End If
    End Sub

    ''' <summary>
    ''' While the delivery grid has rows the close is cancelled and the dialog only hidden, so the
    ''' same instance and its form1 link remain for the next item. Red highlighting is cleared first
    ''' because the edit save overwrites whichever rows are red, and a leftover red row would be
    ''' overwritten by the next edit. With an empty grid the form really closes.
    ''' </summary>
    Private Sub frmNewStocks_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If form1.dgDelivery.RowCount > 0 Then
            e.Cancel = True
            For i = 0 To form1.dgDelivery.RowCount - 1
                form1.dgDelivery.Rows.Item(i).DefaultCellStyle.BackColor = Color.Empty
            Next
            Me.Hide()
            ' Mono gives back the windows ShowDialog disabled only when the dialog closes.
            For Each f As Form In Application.OpenForms
                f.Enabled = True
            Next
        Else
            e.Cancel = False
        End If
    End Sub


    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Strips every character outside letters, digits, space, hyphen, period and apostrophe, then
    ''' moves the caret back; for example, typing # after AB with the caret at 3 leaves AB with the
    ''' caret at 2. Setting Text raises this handler again, which then finds nothing to remove.
    ''' </summary>
    Private Sub CBItems_TextChanged(sender As Object, e As EventArgs) Handles CBItems.TextChanged

        Dim allowChar As String
        allowChar = " abcdefghijklmnopqrtsuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-.'"
        Dim x As String = CBItems.Text
        Dim t As String
        Dim curpos As Integer = CBItems.SelectionStart
        Dim count As Integer

        For i As Integer = 0 To CBItems.Text.Length - 1
            t = CBItems.Text.Substring(i, 1)
            If Not allowChar.Contains(t) Then
                x = x.Replace(t, String.Empty)
                count = 1
            End If
        Next
        CBItems.Text = x
        If curpos = 0 Then
            'Nothing Happens
        Else
            CBItems.Select(curpos - count, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same filter for the description, which also allows commas.
    ''' </summary>
    Private Sub cbDesc_TextChanged(sender As Object, e As EventArgs) Handles cbDesc.TextChanged
        Dim allowChar As String
        allowChar = " abcdefghijklmnopqrtsuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ1234567890-.',"
        Dim x As String = cbDesc.Text
        Dim t As String
        Dim curpos As Integer = cbDesc.SelectionStart
        Dim count As Integer

        For i As Integer = 0 To cbDesc.Text.Length - 1
            t = cbDesc.Text.Substring(i, 1)
            If Not allowChar.Contains(t) Then
                x = x.Replace(t, String.Empty)
                count = 1
            End If
        Next
        cbDesc.Text = x
        If curpos = 0 Then
            'Nothing Happens
        Else
            cbDesc.Select(curpos - count, 0)
        End If
    End Sub

    Private Sub txtAddDesc_TextChanged(sender As Object, e As EventArgs) Handles txtAddDesc.TextChanged

    End Sub

    ''' <summary>
    ''' Upper-cases letters as they are typed, so item names reach the text filter and the database
    ''' in capitals.
    ''' </summary>
    Private Sub CBItems_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CBItems.KeyPress
        If Char.IsLetter(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases the key, then searches descriptions containing the text typed so far; KeyPress
    ''' fires before the key is added, so the pressed character is not yet part of the search. When
    ''' nothing matches, the stock number and reorder quantity are cleared so no stock number from
    ''' an earlier item remains.
    ''' </summary>
    Private Sub cbDesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbDesc.KeyPress
        If Char.IsLetter(e.KeyChar) Then
            e.KeyChar = Char.ToUpper(e.KeyChar)
        End If

        Dim desc As String = cbDesc.Text.Trim
        Dim stockTable As DataTable = LocalConnect("Select stock_no, items, type from tbl_items where description like '%" & desc.Replace("'", "''") & "%'")
        If stockTable.Rows.Count < 1 Then
            txtStockNo.Text = String.Empty
            txtReOrderQTY.Text = ""
        Else
        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub

    Private Sub txtPropertyNo_TextChanged(sender As Object, e As EventArgs) Handles txtPropertyNo.TextChanged
        Dim prono As String = txtPropertyNo.Text

    End Sub
End Class
