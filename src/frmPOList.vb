''' <summary>
''' Loads a purchase order's header and delivered items so they can be edited. On load, the PO, fund
''' cluster and supplier dropdowns are filled from the database. Each change to the PO text then
''' re-queries stock cards and property records by that number and copies the first match's fund
''' cluster, supplier and date into the editors. It also rebuilds the delivery grid from
''' Stock.ListItemUnderPO.
''' </summary>
Public Class frmPOList
    Public StrPONum As String
    Dim Stock As New clsStock
    Dim PropertyDetails As New clsProperty
    Dim Supplier As New clsSupplier
    Private Sub frmPOList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolTip1.SetToolTip(btnEditPO, "Save")

        'autocomplete textboxes
        Dim dt As DataTable = LocalConnect("Select distinct po_num from tbl_stockcard where po_num is not null union select distinct tbl_property.po_num from tbl_property")

        ' The query unions PO numbers from stock cards and property records, so a number found in
        ' both tables is listed once.
        txtPO.Items.Clear()
        For Each dr As DataRow In dt.Rows
            txtPO.Items.Add(dr.Item(0).ToString())
        Next

        txtFund.Items.Clear()
        For Each dr As DataRow In Stock.ListFundCluster.Rows
            txtFund.Items.Add(dr.Item(0).ToString())
        Next

        cbSupplier.Items.Clear()
        For Each dr As DataRow In Supplier.DisplaySupplier.Rows
            cbSupplier.Items.Add(dr.Item(0))
        Next

    End Sub

    Private Sub txtPO_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtPO.SelectedIndexChanged
    End Sub

    Private Sub txtPO_TextChanged(sender As Object, e As EventArgs) Handles txtPO.TextChanged

        Dim dt As DataTable
        ' Backslashes and single quotes are doubled so the typed text can sit inside the quoted
        ' literals of the query below.
        Dim SafePO As String = txtPO.Text.Replace("\", "\\").Replace("'", "''")
        dt = LocalConnect("Select tbl_stockcard.stock_no, tbl_items.items, tbl_items.description, tbl_stockcard.supplier, tbl_stockcard.fund_cluster,
                                                    tbl_stockcard.date from tbl_stockcard left join tbl_items on
                                                    tbl_stockcard.stock_no = tbl_items.stock_no where tbl_stockcard.po_num = '" & SafePO & "' Union Select 
                                                    tbl_property.stock_no, tbl_property.ppe, tbl_property.desc, tbl_property.supplier, tbl_property.fund_cluster, 
                                                    tbl_property.date_acq from tbl_property where tbl_property.po_num = '" & SafePO & "' ")

        ' Only the first row is read (Exit For); by the union's column order, item 3 is the
        ' supplier, 4 the fund cluster and 5 the date.
        If dt.Rows.Count > 0 Then
            Me.Text = "Edit PO Number " & txtPO.Text
            For Each dr As DataRow In dt.Rows
                txtFund.Text = dr.Item(4)
                cbSupplier.Text = dr.Item(3)
                txtDate.Value = Convert.ToDateTime(dr.Item(5))
                Exit For
            Next
        Else
            ' The message appears only when the text changes while the box lacks focus, so typing
            ' a number key by key does not raise it.
            If Not txtPO.Focused Then
                MsgBox("P.O. Number entered has no record in the system. Please select other P.O. Number to edit.")
            End If
            Me.Text = "New Stock Delivery"
            For Each dr As DataRow In dt.Rows
                txtFund.Text = dr.Item(4)
                cbSupplier.Text = dr.Item(3)
                txtDate.Value = Convert.ToDateTime(dr.Item(5))
                Exit For
            Next
        End If

        Dim dt1 As DataTable = Stock.ListItemUnderPO(txtPO.Text)
        ' The grid is cleared first so it holds only the current PO's items.
        dgDelivery.Rows.Clear()
        For Each dr As DataRow In dt1.Rows
            ' Columns 0 to 10 are copied by position as strings, and the grid's first column is
            ' left blank.
            Dim SN, PN, ITM, Desc, Supp, PT, FC, FT, TP, SP, [Rem] As String
            SN = dr.Item(0).ToString
            PN = dr.Item(1).ToString
            ITM = dr.Item(2).ToString
            Desc = dr.Item(3).ToString
            Supp = dr.Item(4).ToString
            PT = dr.Item(5).ToString
            FC = dr.Item(6).ToString
            FT = dr.Item(7).ToString
            TP = dr.Item(8).ToString
            SP = dr.Item(9).ToString
            [Rem] = dr.Item(10).ToString
            dgDelivery.Rows.Add("", SN, PN, ITM, Desc, Supp, PT, FC, FT, TP, SP, [Rem])
        Next
        dgDelivery.AllowUserToAddRows = False
    End Sub

End Class
