<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPODetails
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
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.DGList = New System.Windows.Forms.DataGridView()
        Me.clmEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CBList = New System.Windows.Forms.ComboBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.txtPO = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.dgItems = New System.Windows.Forms.DataGridView()
        Me.clmStockNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAddDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtIAR = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbSupplier = New System.Windows.Forms.ComboBox()
        Me.txtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbOffice = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbOfficer = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFund = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnListNext = New System.Windows.Forms.Button()
        Me.btnListPrev = New System.Windows.Forms.Button()
        CType(Me.DGList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblTitle.Size = New System.Drawing.Size(1474, 33)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Purchase Order Details"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGList
        '
        Me.DGList.AllowUserToAddRows = False
        Me.DGList.AllowUserToDeleteRows = False
        Me.DGList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.DGList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmEdit, Me.clmDelete})
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGList.DefaultCellStyle = DataGridViewCellStyle37
        Me.DGList.Location = New System.Drawing.Point(12, 245)
        Me.DGList.Name = "DGList"
        Me.DGList.RowHeadersVisible = False
        Me.DGList.RowTemplate.Height = 24
        Me.DGList.Size = New System.Drawing.Size(476, 389)
        Me.DGList.TabIndex = 100
        '
        'clmEdit
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmEdit.DefaultCellStyle = DataGridViewCellStyle38
        Me.clmEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmEdit.HeaderText = ""
        Me.clmEdit.Name = "clmEdit"
        Me.clmEdit.Width = 5
        '
        'clmDelete
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmDelete.DefaultCellStyle = DataGridViewCellStyle39
        Me.clmDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmDelete.HeaderText = ""
        Me.clmDelete.Name = "clmDelete"
        Me.clmDelete.Width = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CBList)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(12, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(476, 194)
        Me.Panel1.TabIndex = 101
        '
        'CBList
        '
        Me.CBList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CBList.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CBList.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBList.FormattingEnabled = True
        Me.CBList.Items.AddRange(New Object() {"", "P.O. Number", "I.A.R. Number", "Received By"})
        Me.CBList.Location = New System.Drawing.Point(95, 4)
        Me.CBList.Margin = New System.Windows.Forms.Padding(4)
        Me.CBList.Name = "CBList"
        Me.CBList.Size = New System.Drawing.Size(320, 31)
        Me.CBList.TabIndex = 115
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Image = My.Resources.Resources.icons8_Search_16
        Me.btnSearch.Location = New System.Drawing.Point(432, 39)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(40, 37)
        Me.btnSearch.TabIndex = 81
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.DTFrom)
        Me.GroupBox2.Controls.Add(Me.DTTo)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 83)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 108)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filter"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 38)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 23)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "From:"
        '
        'DTFrom
        '
        Me.DTFrom.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.DTFrom.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTFrom.Location = New System.Drawing.Point(82, 32)
        Me.DTFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(325, 31)
        Me.DTFrom.TabIndex = 77
        '
        'DTTo
        '
        Me.DTTo.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.DTTo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTo.Location = New System.Drawing.Point(83, 71)
        Me.DTTo.Margin = New System.Windows.Forms.Padding(4)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(324, 31)
        Me.DTTo.TabIndex = 79
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 77)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 23)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "To:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 23)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Search:"
        '
        'txtSearch
        '
        Me.txtSearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSearch.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(95, 44)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(320, 32)
        Me.txtSearch.TabIndex = 113
        '
        'txtPO
        '
        Me.txtPO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPO.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPO.Location = New System.Drawing.Point(177, 4)
        Me.txtPO.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPO.MaxLength = 50
        Me.txtPO.Name = "txtPO"
        Me.txtPO.Size = New System.Drawing.Size(320, 32)
        Me.txtPO.TabIndex = 75
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(494, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(994, 635)
        Me.GroupBox1.TabIndex = 102
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PO Details"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.btnRefresh)
        Me.Panel2.Controls.Add(Me.txtPO)
        Me.Panel2.Controls.Add(Me.dgItems)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtIAR)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.cbSupplier)
        Me.Panel2.Controls.Add(Me.txtDate)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cbOffice)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.cbOfficer)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtFund)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.btnExport)
        Me.Panel2.Location = New System.Drawing.Point(6, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 598)
        Me.Panel2.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_48px
        Me.btnRefresh.Location = New System.Drawing.Point(843, 536)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(64, 59)
        Me.btnRefresh.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh Form")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'dgItems
        '
        Me.dgItems.AllowUserToAddRows = False
        Me.dgItems.AllowUserToDeleteRows = False
        Me.dgItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.dgItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmStockNo, Me.clmPropertyNo, Me.clmItem, Me.clmDesc, Me.clmAddDesc, Me.clmUnit, Me.clmQTY, Me.clmUnitPrice, Me.clmAmount})
        Me.dgItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgItems.Location = New System.Drawing.Point(4, 163)
        Me.dgItems.Margin = New System.Windows.Forms.Padding(4)
        Me.dgItems.MultiSelect = False
        Me.dgItems.Name = "dgItems"
        Me.dgItems.ReadOnly = True
        Me.dgItems.RowHeadersVisible = False
        Me.dgItems.Size = New System.Drawing.Size(974, 364)
        Me.dgItems.TabIndex = 127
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
        Me.clmItem.Width = 60
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 123
        '
        'clmAddDesc
        '
        Me.clmAddDesc.HeaderText = "Add. Description"
        Me.clmAddDesc.Name = "clmAddDesc"
        Me.clmAddDesc.ReadOnly = True
        Me.clmAddDesc.Width = 182
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmUnit.Width = 51
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.Width = 77
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.ReadOnly = True
        Me.clmUnitPrice.Width = 117
        '
        'clmAmount
        '
        Me.clmAmount.DataPropertyName = "amount"
        Me.clmAmount.HeaderText = "Total Price"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.Width = 127
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 46)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 23)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "I.A.R #:"
        '
        'txtIAR
        '
        Me.txtIAR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtIAR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtIAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIAR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIAR.Location = New System.Drawing.Point(177, 44)
        Me.txtIAR.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIAR.MaxLength = 50
        Me.txtIAR.Name = "txtIAR"
        Me.txtIAR.Size = New System.Drawing.Size(320, 32)
        Me.txtIAR.TabIndex = 125
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(4, 91)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 23)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "Date Delivered:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 127)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 23)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Supplier:"
        '
        'cbSupplier
        '
        Me.cbSupplier.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbSupplier.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbSupplier.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSupplier.FormattingEnabled = True
        Me.cbSupplier.Location = New System.Drawing.Point(177, 124)
        Me.cbSupplier.Margin = New System.Windows.Forms.Padding(4)
        Me.cbSupplier.Name = "cbSupplier"
        Me.cbSupplier.Size = New System.Drawing.Size(786, 31)
        Me.cbSupplier.TabIndex = 122
        '
        'txtDate
        '
        Me.txtDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDate.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.txtDate.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtDate.Location = New System.Drawing.Point(177, 84)
        Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(320, 32)
        Me.txtDate.TabIndex = 121
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 7)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 23)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "P.O. #:"
        '
        'cbOffice
        '
        Me.cbOffice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOffice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOffice.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOffice.FormattingEnabled = True
        Me.cbOffice.Location = New System.Drawing.Point(665, 82)
        Me.cbOffice.Margin = New System.Windows.Forms.Padding(4)
        Me.cbOffice.Name = "cbOffice"
        Me.cbOffice.Size = New System.Drawing.Size(298, 31)
        Me.cbOffice.TabIndex = 116
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(505, 85)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 23)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Office:"
        '
        'cbOfficer
        '
        Me.cbOfficer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbOfficer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbOfficer.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbOfficer.FormattingEnabled = True
        Me.cbOfficer.Location = New System.Drawing.Point(665, 43)
        Me.cbOfficer.Margin = New System.Windows.Forms.Padding(4)
        Me.cbOfficer.Name = "cbOfficer"
        Me.cbOfficer.Size = New System.Drawing.Size(298, 31)
        Me.cbOfficer.TabIndex = 115
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(505, 46)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 23)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "Requested by:"
        '
        'txtFund
        '
        Me.txtFund.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFund.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.txtFund.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFund.FormattingEnabled = True
        Me.txtFund.Location = New System.Drawing.Point(665, 4)
        Me.txtFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(298, 31)
        Me.txtFund.TabIndex = 114
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(505, 7)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 23)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "Fund Cluster:"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatAppearance.BorderSize = 0
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Image = My.Resources.Resources.excel_px
        Me.btnExport.Location = New System.Drawing.Point(914, 535)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(64, 59)
        Me.btnExport.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.btnExport, "Print PO Details")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'btnListNext
        '
        Me.btnListNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListNext.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListNext.Location = New System.Drawing.Point(121, 641)
        Me.btnListNext.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListNext.Name = "btnListNext"
        Me.btnListNext.Size = New System.Drawing.Size(100, 44)
        Me.btnListNext.TabIndex = 103
        Me.btnListNext.Text = "Next"
        Me.btnListNext.UseVisualStyleBackColor = True
        '
        'btnListPrev
        '
        Me.btnListPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListPrev.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListPrev.Location = New System.Drawing.Point(13, 641)
        Me.btnListPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListPrev.Name = "btnListPrev"
        Me.btnListPrev.Size = New System.Drawing.Size(100, 44)
        Me.btnListPrev.TabIndex = 104
        Me.btnListPrev.Text = "Prev."
        Me.btnListPrev.UseVisualStyleBackColor = True
        '
        'frmPODetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1500, 698)
        Me.Controls.Add(Me.btnListNext)
        Me.Controls.Add(Me.btnListPrev)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DGList)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmPODetails"
        Me.Text = "Purchase Order Details"
        CType(Me.DGList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents DGList As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Public WithEvents txtPO As TextBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DTFrom As DateTimePicker
    Friend WithEvents DTTo As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel2 As Panel
    Public WithEvents dgItems As DataGridView
    Friend WithEvents clmStockNo As DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyNo As DataGridViewTextBoxColumn
    Friend WithEvents clmItem As DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmAddDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As DataGridViewTextBoxColumn
    Friend WithEvents Label8 As Label
    Public WithEvents txtIAR As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Public WithEvents cbSupplier As ComboBox
    Friend WithEvents txtDate As DateTimePicker
    Friend WithEvents Label4 As Label
    Public WithEvents cbOffice As ComboBox
    Friend WithEvents Label7 As Label
    Public WithEvents cbOfficer As ComboBox
    Friend WithEvents Label6 As Label
    Public WithEvents txtSearch As TextBox
    Public WithEvents txtFund As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnExport As Button
    Friend WithEvents ToolTip1 As ToolTip
    Public WithEvents CBList As ComboBox
    Friend WithEvents btnRefresh As Button
    Friend WithEvents clmEdit As DataGridViewButtonColumn
    Friend WithEvents clmDelete As DataGridViewButtonColumn
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnListNext As Button
    Friend WithEvents btnListPrev As Button
End Class
