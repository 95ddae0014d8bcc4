<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNewDelivery
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDate = New System.Windows.Forms.DateTimePicker()
        Me.cbSupplier = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPO = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgDelivery = New System.Windows.Forms.DataGridView()
        Me.clmEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmStockNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAddDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmReOrder = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEntity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFund = New System.Windows.Forms.ComboBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnClearForm = New System.Windows.Forms.Button()
        Me.cbOfficer = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbOffice = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIAR = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOR = New System.Windows.Forms.TextBox()
        Me.btnEditPO = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnBarCode = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.dgDelivery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDate.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.txtDate.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDate.Location = New System.Drawing.Point(750, 112)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(332, 32)
        Me.txtDate.TabIndex = 7
        '
        'cbSupplier
        '
        Me.cbSupplier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSupplier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSupplier.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSupplier.FormattingEnabled = True
        Me.cbSupplier.Location = New System.Drawing.Point(750, 150)
        Me.cbSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Size = New System.Drawing.Size(708, 31)
        Me.cbSupplier.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 38)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 23)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "P.O. #:"
        '
        'txtPO
        '
        Me.txtPO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPO.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPO.Location = New System.Drawing.Point(167, 32)
        Me.txtPO.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPO.MaxLength = 50
        Me.txtPO.Name = "txtPO"
        Me.txtPO.Size = New System.Drawing.Size(331, 32)
        Me.txtPO.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(525, 156)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 23)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Supplier:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(525, 112)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 23)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Date/Time Delivered:"
        '
        'dgDelivery
        '
        Me.dgDelivery.AllowUserToAddRows = False
        Me.dgDelivery.AllowUserToDeleteRows = False
        Me.dgDelivery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDelivery.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDelivery.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgDelivery.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDelivery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmEdit, Me.clmDelete, Me.clmStockNo, Me.clmPropertyNo, Me.clmItem, Me.clmDesc, Me.clmAddDesc, Me.clmType, Me.clmPropertyType, Me.clmUnit, Me.clmReOrder, Me.clmQTY, Me.clmUnitPrice, Me.clmAmount, Me.clmRemarks})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDelivery.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgDelivery.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgDelivery.Location = New System.Drawing.Point(15, 250)
        Me.dgDelivery.Margin = New System.Windows.Forms.Padding(4)
        Me.dgDelivery.MultiSelect = False
        Me.dgDelivery.Name = "dgDelivery"
        Me.dgDelivery.ReadOnly = True
        Me.dgDelivery.RowHeadersWidth = 51
        Me.dgDelivery.Size = New System.Drawing.Size(1628, 383)
        Me.dgDelivery.TabIndex = 9
        '
        'clmEdit
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.NullValue = "Edit"
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        Me.clmEdit.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmEdit.HeaderText = ""
        Me.clmEdit.MinimumWidth = 6
        Me.clmEdit.Name = "clmEdit"
        Me.clmEdit.ReadOnly = True
        Me.clmEdit.Text = "Edit row data."
        Me.clmEdit.ToolTipText = "Edit row data."
        Me.clmEdit.Width = 6
        '
        'clmDelete
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.NullValue = "Delete"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.clmDelete.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmDelete.HeaderText = ""
        Me.clmDelete.MinimumWidth = 6
        Me.clmDelete.Name = "clmDelete"
        Me.clmDelete.ReadOnly = True
        Me.clmDelete.Text = "Delete row data."
        Me.clmDelete.ToolTipText = "Delete row data."
        Me.clmDelete.Width = 6
        '
        'clmStockNo
        '
        Me.clmStockNo.HeaderText = "Stock No."
        Me.clmStockNo.MinimumWidth = 6
        Me.clmStockNo.Name = "clmStockNo"
        Me.clmStockNo.ReadOnly = True
        Me.clmStockNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStockNo.Width = 120
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.MinimumWidth = 6
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.ReadOnly = True
        Me.clmPropertyNo.Width = 146
        '
        'clmItem
        '
        Me.clmItem.HeaderText = "Item"
        Me.clmItem.MinimumWidth = 6
        Me.clmItem.Name = "clmItem"
        Me.clmItem.ReadOnly = True
        Me.clmItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmItem.Width = 61
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.MinimumWidth = 6
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 128
        '
        'clmAddDesc
        '
        Me.clmAddDesc.HeaderText = "Add. Description"
        Me.clmAddDesc.MinimumWidth = 6
        Me.clmAddDesc.Name = "clmAddDesc"
        Me.clmAddDesc.ReadOnly = True
        Me.clmAddDesc.Width = 183
        '
        'clmType
        '
        Me.clmType.HeaderText = "Stock Type"
        Me.clmType.MinimumWidth = 6
        Me.clmType.Name = "clmType"
        Me.clmType.ReadOnly = True
        Me.clmType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmType.Width = 133
        '
        'clmPropertyType
        '
        Me.clmPropertyType.HeaderText = "Property Type"
        Me.clmPropertyType.MinimumWidth = 6
        Me.clmPropertyType.Name = "clmPropertyType"
        Me.clmPropertyType.ReadOnly = True
        Me.clmPropertyType.Width = 159
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.MinimumWidth = 6
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmUnit.Width = 59
        '
        'clmReOrder
        '
        Me.clmReOrder.HeaderText = "Reorder QTY"
        Me.clmReOrder.MinimumWidth = 6
        Me.clmReOrder.Name = "clmReOrder"
        Me.clmReOrder.ReadOnly = True
        Me.clmReOrder.Width = 149
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.MinimumWidth = 6
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.Width = 80
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.MinimumWidth = 6
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.ReadOnly = True
        Me.clmUnitPrice.Width = 125
        '
        'clmAmount
        '
        Me.clmAmount.DataPropertyName = "amount"
        Me.clmAmount.HeaderText = "Total Price"
        Me.clmAmount.MinimumWidth = 6
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.Width = 130
        '
        'clmRemarks
        '
        Me.clmRemarks.DataPropertyName = "remarks"
        Me.clmRemarks.HeaderText = "Remarks"
        Me.clmRemarks.MinimumWidth = 6
        Me.clmRemarks.Name = "clmRemarks"
        Me.clmRemarks.ReadOnly = True
        Me.clmRemarks.Width = 125
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(525, 72)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 23)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "Entity Name:"
        '
        'txtEntity
        '
        Me.txtEntity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntity.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntity.Location = New System.Drawing.Point(750, 72)
        Me.txtEntity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEntity.MaxLength = 50
        Me.txtEntity.Name = "txtEntity"
        Me.txtEntity.Size = New System.Drawing.Size(333, 32)
        Me.txtEntity.TabIndex = 6
        Me.txtEntity.Text = "VALVIVAN STATE UNIVERSITY"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 75)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 23)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Fund Cluster:"
        '
        'txtFund
        '
        Me.txtFund.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFund.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtFund.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFund.FormattingEnabled = True
        Me.txtFund.Location = New System.Drawing.Point(167, 72)
        Me.txtFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(331, 31)
        Me.txtFund.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(1631, 269)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(0, 23)
        Me.lblDate.TabIndex = 86
        Me.lblDate.Visible = False
        '
        'btnClearForm
        '
        Me.btnClearForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearForm.FlatAppearance.BorderSize = 0
        Me.btnClearForm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearForm.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearForm.Image = My.Resources.Clear_Symbol_48px1
        Me.btnClearForm.Location = New System.Drawing.Point(1582, 641)
        Me.btnClearForm.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClearForm.Name = "btnClearForm"
        Me.btnClearForm.Size = New System.Drawing.Size(64, 59)
        Me.btnClearForm.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.btnClearForm, "Clear form")
        Me.btnClearForm.UseVisualStyleBackColor = True
        '
        'cbOfficer
        '
        Me.cbOfficer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOfficer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOfficer.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOfficer.FormattingEnabled = True
        Me.cbOfficer.Location = New System.Drawing.Point(167, 111)
        Me.cbOfficer.Margin = New System.Windows.Forms.Padding(4)
        Me.cbOfficer.Name = "cbOfficer"
        Me.cbOfficer.Size = New System.Drawing.Size(332, 31)
        Me.cbOfficer.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 114)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 23)
        Me.Label6.TabIndex = 93
        Me.Label6.Text = "Requested by:"
        '
        'cbOffice
        '
        Me.cbOffice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOffice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOffice.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOffice.FormattingEnabled = True
        Me.cbOffice.Location = New System.Drawing.Point(167, 150)
        Me.cbOffice.Margin = New System.Windows.Forms.Padding(4)
        Me.cbOffice.Name = "cbOffice"
        Me.cbOffice.Size = New System.Drawing.Size(332, 31)
        Me.cbOffice.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 153)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 23)
        Me.Label7.TabIndex = 95
        Me.Label7.Text = "Office:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(525, 34)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 23)
        Me.Label8.TabIndex = 97
        Me.Label8.Text = "I.A.R #:"
        '
        'txtIAR
        '
        Me.txtIAR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtIAR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtIAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIAR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIAR.Location = New System.Drawing.Point(750, 32)
        Me.txtIAR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIAR.MaxLength = 50
        Me.txtIAR.Name = "txtIAR"
        Me.txtIAR.Size = New System.Drawing.Size(331, 32)
        Me.txtIAR.TabIndex = 5
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.BackColor = System.Drawing.Color.Navy
        Me.lblTitle.Font = New System.Drawing.Font("Century Gothic", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(13, 9)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1633, 33)
        Me.lblTitle.TabIndex = 98
        Me.lblTitle.Text = "NEW STOCK DELIVERY"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtOR)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDate)
        Me.GroupBox1.Controls.Add(Me.cbSupplier)
        Me.GroupBox1.Controls.Add(Me.txtIAR)
        Me.GroupBox1.Controls.Add(Me.txtEntity)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtFund)
        Me.GroupBox1.Controls.Add(Me.cbOffice)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnEditPO)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cbOfficer)
        Me.GroupBox1.Controls.Add(Me.txtPO)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1635, 198)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "P.O. Details"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1122, 38)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 23)
        Me.Label9.TabIndex = 99
        Me.Label9.Text = "O.R. #:"
        '
        'txtOR
        '
        Me.txtOR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtOR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOR.Location = New System.Drawing.Point(1204, 32)
        Me.txtOR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOR.MaxLength = 50
        Me.txtOR.Name = "txtOR"
        Me.txtOR.Size = New System.Drawing.Size(331, 32)
        Me.txtOR.TabIndex = 98
        '
        'btnEditPO
        '
        Me.btnEditPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPO.FlatAppearance.BorderSize = 0
        Me.btnEditPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPO.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditPO.Image = My.Resources.Save_48px
        Me.btnEditPO.Location = New System.Drawing.Point(1498, 132)
        Me.btnEditPO.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEditPO.Name = "btnEditPO"
        Me.btnEditPO.Size = New System.Drawing.Size(64, 59)
        Me.btnEditPO.TabIndex = 12
        Me.btnEditPO.UseVisualStyleBackColor = True
        Me.btnEditPO.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Edit_File_48px
        Me.btnEdit.Location = New System.Drawing.Point(1564, 132)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(64, 59)
        Me.btnEdit.TabIndex = 11
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnBarCode
        '
        Me.btnBarCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBarCode.FlatAppearance.BorderSize = 0
        Me.btnBarCode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBarCode.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBarCode.Image = My.Resources.Barcode_48px
        Me.btnBarCode.Location = New System.Drawing.Point(1510, 641)
        Me.btnBarCode.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBarCode.Name = "btnBarCode"
        Me.btnBarCode.Size = New System.Drawing.Size(64, 59)
        Me.btnBarCode.TabIndex = 15
        Me.btnBarCode.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = My.Resources.Save_48px
        Me.btnSave.Location = New System.Drawing.Point(1366, 641)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 59)
        Me.btnSave.TabIndex = 13
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatAppearance.BorderSize = 0
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = My.Resources.Add_New_48px
        Me.btnAdd.Location = New System.Drawing.Point(1438, 641)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(64, 59)
        Me.btnAdd.TabIndex = 14
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Add_New_48px
        Me.Button1.Location = New System.Drawing.Point(1294, 641)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 59)
        Me.Button1.TabIndex = 100
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'frmNewDelivery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1659, 713)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnBarCode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnClearForm)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.dgDelivery)
        Me.Controls.Add(Me.lblDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmNewDelivery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "New Stock Delivery"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgDelivery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDate As DateTimePicker
    Public WithEvents cbSupplier As ComboBox
    Friend WithEvents Label3 As Label
    Public WithEvents txtPO As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Public WithEvents txtEntity As TextBox
    Friend WithEvents Label5 As Label
    Public WithEvents txtFund As ComboBox
    Friend WithEvents lblDate As Label
    Friend WithEvents btnEditPO As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents btnClearForm As Button
    Public WithEvents cbOfficer As ComboBox
    Friend WithEvents Label6 As Label
    Public WithEvents cbOffice As ComboBox
    Friend WithEvents Label7 As Label
    Public WithEvents dgDelivery As DataGridView
    Friend WithEvents lblTitle As Label
    Friend WithEvents clmEdit As DataGridViewButtonColumn
    Friend WithEvents clmDelete As DataGridViewButtonColumn
    Friend WithEvents clmStockNo As DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyNo As DataGridViewTextBoxColumn
    Friend WithEvents clmItem As DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmAddDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmType As DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyType As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmReOrder As DataGridViewTextBoxColumn
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As DataGridViewTextBoxColumn
    Friend WithEvents clmRemarks As DataGridViewTextBoxColumn
    Friend WithEvents Label8 As Label
    Public WithEvents txtIAR As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnBarCode As Button
    Friend WithEvents Label9 As Label
    Public WithEvents txtOR As TextBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Button1 As Button
End Class
