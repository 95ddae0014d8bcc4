<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtFund = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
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
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtDate = New System.Windows.Forms.DateTimePicker()
        Me.cbSupplier = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnEditPO = New System.Windows.Forms.Button()
        Me.txtPO = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgDelivery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFund
        '
        Me.txtFund.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFund.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtFund.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFund.FormattingEnabled = True
        Me.txtFund.Location = New System.Drawing.Point(557, 15)
        Me.txtFund.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(248, 31)
        Me.txtFund.TabIndex = 98
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(391, 17)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 23)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Fund Cluster:"
        '
        'dgDelivery
        '
        Me.dgDelivery.AllowUserToAddRows = False
        Me.dgDelivery.AllowUserToDeleteRows = False
        Me.dgDelivery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDelivery.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDelivery.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgDelivery.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDelivery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmEdit, Me.clmDelete, Me.clmStockNo, Me.clmPropertyNo, Me.clmItem, Me.clmDesc, Me.clmAddDesc, Me.clmType, Me.clmPropertyType, Me.clmUnit, Me.clmQTY, Me.clmAmount, Me.clmRemarks})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDelivery.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgDelivery.Location = New System.Drawing.Point(21, 98)
        Me.dgDelivery.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgDelivery.MultiSelect = False
        Me.dgDelivery.Name = "dgDelivery"
        Me.dgDelivery.ReadOnly = True
        Me.dgDelivery.Size = New System.Drawing.Size(1576, 416)
        Me.dgDelivery.TabIndex = 92
        '
        'clmEdit
        '
        Me.clmEdit.HeaderText = "EDIT"
        Me.clmEdit.Name = "clmEdit"
        Me.clmEdit.ReadOnly = True
        Me.clmEdit.Text = "Edit"
        Me.clmEdit.UseColumnTextForButtonValue = True
        Me.clmEdit.Width = 65
        '
        'clmDelete
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "Delete"
        Me.clmDelete.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmDelete.HeaderText = "Remove"
        Me.clmDelete.Name = "clmDelete"
        Me.clmDelete.ReadOnly = True
        Me.clmDelete.Text = "Remove"
        Me.clmDelete.UseColumnTextForButtonValue = True
        Me.clmDelete.Width = 92
        '
        'clmStockNo
        '
        Me.clmStockNo.HeaderText = "Stock No."
        Me.clmStockNo.Name = "clmStockNo"
        Me.clmStockNo.ReadOnly = True
        Me.clmStockNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmStockNo.Width = 120
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.ReadOnly = True
        Me.clmPropertyNo.Width = 146
        '
        'clmItem
        '
        Me.clmItem.HeaderText = "Item"
        Me.clmItem.Name = "clmItem"
        Me.clmItem.ReadOnly = True
        Me.clmItem.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmItem.Width = 61
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 128
        '
        'clmAddDesc
        '
        Me.clmAddDesc.HeaderText = "Add. Description"
        Me.clmAddDesc.Name = "clmAddDesc"
        Me.clmAddDesc.ReadOnly = True
        Me.clmAddDesc.Width = 183
        '
        'clmType
        '
        Me.clmType.HeaderText = "Stock Type"
        Me.clmType.Name = "clmType"
        Me.clmType.ReadOnly = True
        Me.clmType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmType.Width = 133
        '
        'clmPropertyType
        '
        Me.clmPropertyType.HeaderText = "Property Type"
        Me.clmPropertyType.Name = "clmPropertyType"
        Me.clmPropertyType.ReadOnly = True
        Me.clmPropertyType.Width = 159
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmUnit.Width = 59
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.Width = 80
        '
        'clmAmount
        '
        Me.clmAmount.DataPropertyName = "amount"
        Me.clmAmount.HeaderText = "Total Price"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.Width = 130
        '
        'clmRemarks
        '
        Me.clmRemarks.DataPropertyName = "remarks"
        Me.clmRemarks.HeaderText = "Remarks"
        Me.clmRemarks.Name = "clmRemarks"
        Me.clmRemarks.ReadOnly = True
        Me.clmRemarks.Width = 125
        '
        'txtDate
        '
        Me.txtDate.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.txtDate.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDate.Location = New System.Drawing.Point(1060, 15)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(332, 31)
        Me.txtDate.TabIndex = 90
        '
        'cbSupplier
        '
        Me.cbSupplier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSupplier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSupplier.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSupplier.FormattingEnabled = True
        Me.cbSupplier.Location = New System.Drawing.Point(133, 57)
        Me.cbSupplier.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Size = New System.Drawing.Size(1121, 31)
        Me.cbSupplier.TabIndex = 93
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 17)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 23)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "P.O. #:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 60)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 23)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Supplier:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(815, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(221, 23)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Date/Time Delivered:"
        '
        'btnEditPO
        '
        Me.btnEditPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPO.FlatAppearance.BorderSize = 0
        Me.btnEditPO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPO.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditPO.Image = My.Resources.Resources.Save_48px
        Me.btnEditPO.Location = New System.Drawing.Point(1533, 535)
        Me.btnEditPO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEditPO.Name = "btnEditPO"
        Me.btnEditPO.Size = New System.Drawing.Size(64, 59)
        Me.btnEditPO.TabIndex = 99
        Me.btnEditPO.UseVisualStyleBackColor = True
        '
        'txtPO
        '
        Me.txtPO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtPO.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPO.FormattingEnabled = True
        Me.txtPO.Location = New System.Drawing.Point(133, 15)
        Me.txtPO.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPO.Name = "txtPO"
        Me.txtPO.Size = New System.Drawing.Size(248, 31)
        Me.txtPO.TabIndex = 101
        '
        'frmPOList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1613, 610)
        Me.Controls.Add(Me.txtPO)
        Me.Controls.Add(Me.txtFund)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.dgDelivery)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.cbSupplier)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnEditPO)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmPOList"
        Me.Text = "Purchase Orders"
        CType(Me.dgDelivery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents txtFund As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents dgDelivery As DataGridView
    Friend WithEvents txtDate As DateTimePicker
    Public WithEvents cbSupplier As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnEditPO As Button
    Public WithEvents txtPO As ComboBox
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
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As DataGridViewTextBoxColumn
    Friend WithEvents clmRemarks As DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As ToolTip
End Class
