<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainDesign
    Inherits MetroSet_UI.Forms.MetroSetForm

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabSupplies = New MetroSet_UI.Controls.MetroSetTabControl()
        Me.tabStockCard = New MetroSet_UI.Child.MetroSetTabPage()
        Me.MetroSetPanel3 = New MetroSet_UI.Controls.MetroSetPanel()
        Me.DGStockCard = New System.Windows.Forms.DataGridView()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSupplier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmOffice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBalQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRISNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StyleManager1 = New MetroSet_UI.StyleManager()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnPrev = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnNext = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.txtUnit = New MetroSet_UI.Controls.MetroSetTextBox()
        Me.MetroSetLabel5 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.txtReorder = New MetroSet_UI.Controls.MetroSetTextBox()
        Me.cbDesc = New MetroSet_UI.Controls.MetroSetComboBox()
        Me.cbItems = New MetroSet_UI.Controls.MetroSetComboBox()
        Me.cbStock = New MetroSet_UI.Controls.MetroSetComboBox()
        Me.MetroSetLabel4 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.MetroSetLabel3 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.MetroSetLabel2 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.MetroSetLabel1 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MetroSetLabel7 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.MetroSetLabel6 = New MetroSet_UI.Controls.MetroSetLabel()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.tabNewDelivery = New MetroSet_UI.Child.MetroSetTabPage()
        Me.tabRIS = New MetroSet_UI.Child.MetroSetTabPage()
        Me.btnSupplies = New MetroSet_UI.Controls.MetroSetButton()
        Me.MetroSetPanel1 = New MetroSet_UI.Controls.MetroSetPanel()
        Me.btnHelp = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnLogin = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnSetting = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnReports = New MetroSet_UI.Controls.MetroSetButton()
        Me.btnPPE = New MetroSet_UI.Controls.MetroSetButton()
        Me.MetroSetControlBox1 = New MetroSet_UI.Controls.MetroSetControlBox()
        Me.MetroSetPanel2 = New MetroSet_UI.Controls.MetroSetPanel()
        Me.stpStatus = New System.Windows.Forms.StatusStrip()
        Me.TSRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabSupplies.SuspendLayout()
        Me.tabStockCard.SuspendLayout()
        Me.MetroSetPanel3.SuspendLayout()
        CType(Me.DGStockCard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.MetroSetPanel1.SuspendLayout()
        Me.MetroSetPanel2.SuspendLayout()
        Me.stpStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabSupplies
        '
        Me.tabSupplies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabSupplies.Controls.Add(Me.tabStockCard)
        Me.tabSupplies.Controls.Add(Me.tabNewDelivery)
        Me.tabSupplies.Controls.Add(Me.tabRIS)
        Me.tabSupplies.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabSupplies.ItemSize = New System.Drawing.Size(100, 38)
        Me.tabSupplies.Location = New System.Drawing.Point(16, 149)
        Me.tabSupplies.Name = "tabSupplies"
        Me.tabSupplies.SelectedIndex = 0
        Me.tabSupplies.Size = New System.Drawing.Size(1069, 413)
        Me.tabSupplies.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabSupplies.Speed = 20
        Me.tabSupplies.Style = MetroSet_UI.Design.Style.Light
        Me.tabSupplies.StyleManager = Me.StyleManager1
        Me.tabSupplies.TabIndex = 0
        Me.tabSupplies.TabStyle = MetroSet_UI.Enums.TabStyle.Style1
        Me.tabSupplies.ThemeAuthor = "Narwin"
        Me.tabSupplies.ThemeName = "MetroLite"
        Me.tabSupplies.UseAnimation = True
        '
        'tabStockCard
        '
        Me.tabStockCard.AutoScroll = True
        Me.tabStockCard.BaseColor = System.Drawing.Color.White
        Me.tabStockCard.Controls.Add(Me.MetroSetPanel3)
        Me.tabStockCard.Controls.Add(Me.btnExport)
        Me.tabStockCard.Controls.Add(Me.btnPrev)
        Me.tabStockCard.Controls.Add(Me.btnNext)
        Me.tabStockCard.Controls.Add(Me.btnRefresh)
        Me.tabStockCard.Controls.Add(Me.btnEdit)
        Me.tabStockCard.Controls.Add(Me.txtUnit)
        Me.tabStockCard.Controls.Add(Me.MetroSetLabel5)
        Me.tabStockCard.Controls.Add(Me.txtReorder)
        Me.tabStockCard.Controls.Add(Me.cbDesc)
        Me.tabStockCard.Controls.Add(Me.cbItems)
        Me.tabStockCard.Controls.Add(Me.cbStock)
        Me.tabStockCard.Controls.Add(Me.MetroSetLabel4)
        Me.tabStockCard.Controls.Add(Me.MetroSetLabel3)
        Me.tabStockCard.Controls.Add(Me.MetroSetLabel2)
        Me.tabStockCard.Controls.Add(Me.MetroSetLabel1)
        Me.tabStockCard.Controls.Add(Me.GroupBox1)
        Me.tabStockCard.ImageIndex = 0
        Me.tabStockCard.ImageKey = Nothing
        Me.tabStockCard.Location = New System.Drawing.Point(4, 42)
        Me.tabStockCard.Name = "tabStockCard"
        Me.tabStockCard.Size = New System.Drawing.Size(1061, 367)
        Me.tabStockCard.Style = MetroSet_UI.Design.Style.Light
        Me.tabStockCard.StyleManager = Me.StyleManager1
        Me.tabStockCard.TabIndex = 0
        Me.tabStockCard.Text = "Stock Card"
        Me.tabStockCard.ThemeAuthor = "Narwin"
        Me.tabStockCard.ThemeName = "MetroLite"
        Me.tabStockCard.ToolTipText = Nothing
        '
        'MetroSetPanel3
        '
        Me.MetroSetPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroSetPanel3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MetroSetPanel3.BackgroundColor = System.Drawing.Color.White
        Me.MetroSetPanel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MetroSetPanel3.BorderThickness = 1
        Me.MetroSetPanel3.Controls.Add(Me.DGStockCard)
        Me.MetroSetPanel3.Location = New System.Drawing.Point(3, 135)
        Me.MetroSetPanel3.Name = "MetroSetPanel3"
        Me.MetroSetPanel3.Size = New System.Drawing.Size(1058, 175)
        Me.MetroSetPanel3.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetPanel3.StyleManager = Me.StyleManager1
        Me.MetroSetPanel3.TabIndex = 94
        Me.MetroSetPanel3.ThemeAuthor = "Narwin"
        Me.MetroSetPanel3.ThemeName = "MetroLite"
        '
        'DGStockCard
        '
        Me.DGStockCard.AllowUserToAddRows = False
        Me.DGStockCard.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGStockCard.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGStockCard.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGStockCard.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DGStockCard.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGStockCard.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmSupplier, Me.clmQTY, Me.clmUnit, Me.clmOffice, Me.clmBalQty, Me.clmRISNo})
        Me.DGStockCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGStockCard.Location = New System.Drawing.Point(0, 0)
        Me.DGStockCard.Name = "DGStockCard"
        Me.DGStockCard.ReadOnly = True
        Me.DGStockCard.Size = New System.Drawing.Size(1058, 175)
        Me.DGStockCard.TabIndex = 88
        '
        'clmDate
        '
        Me.clmDate.DataPropertyName = "Date"
        Me.clmDate.HeaderText = "DATE"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDate.Width = 60
        '
        'clmSupplier
        '
        Me.clmSupplier.DataPropertyName = "Suppliers"
        Me.clmSupplier.HeaderText = "SUPPLIER"
        Me.clmSupplier.Name = "clmSupplier"
        Me.clmSupplier.ReadOnly = True
        Me.clmSupplier.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmSupplier.Width = 97
        '
        'clmQTY
        '
        Me.clmQTY.DataPropertyName = "QTY"
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmQTY.Width = 48
        '
        'clmUnit
        '
        Me.clmUnit.DataPropertyName = "Units"
        Me.clmUnit.HeaderText = "UNIT"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmUnit.Width = 53
        '
        'clmOffice
        '
        Me.clmOffice.DataPropertyName = "Office"
        Me.clmOffice.HeaderText = "OFFICE"
        Me.clmOffice.Name = "clmOffice"
        Me.clmOffice.ReadOnly = True
        Me.clmOffice.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmOffice.Width = 75
        '
        'clmBalQty
        '
        Me.clmBalQty.DataPropertyName = "Balance QTY"
        Me.clmBalQty.HeaderText = "BALANCE QTY"
        Me.clmBalQty.Name = "clmBalQty"
        Me.clmBalQty.ReadOnly = True
        Me.clmBalQty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmBalQty.Width = 119
        '
        'clmRISNo
        '
        Me.clmRISNo.DataPropertyName = "RIS # / PO #"
        Me.clmRISNo.HeaderText = "RIS # / PO #"
        Me.clmRISNo.Name = "clmRISNo"
        Me.clmRISNo.ReadOnly = True
        Me.clmRISNo.Width = 87
        '
        'StyleManager1
        '
        Me.StyleManager1.CustomTheme = "C:\Users\DORDEFEN-AD\AppData\Roaming\Microsoft\Windows\Templates\ThemeFile.xml"
        Me.StyleManager1.MetroForm = Me
        Me.StyleManager1.Style = MetroSet_UI.Design.Style.Light
        Me.StyleManager1.ThemeAuthor = "Narwin"
        Me.StyleManager1.ThemeName = "MetroLite"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.BackColor = System.Drawing.Color.Transparent
        Me.btnExport.FlatAppearance.BorderSize = 0
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Image = My.Resources.Resources.excel_px
        Me.btnExport.Location = New System.Drawing.Point(905, 316)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(48, 48)
        Me.btnExport.TabIndex = 93
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPrev.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPrev.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrev.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPrev.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPrev.HoverTextColor = System.Drawing.Color.White
        Me.btnPrev.Location = New System.Drawing.Point(2, 316)
        Me.btnPrev.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPrev.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPrev.NormalTextColor = System.Drawing.Color.White
        Me.btnPrev.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPrev.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPrev.PressTextColor = System.Drawing.Color.White
        Me.btnPrev.Size = New System.Drawing.Size(80, 30)
        Me.btnPrev.Style = MetroSet_UI.Design.Style.Light
        Me.btnPrev.StyleManager = Me.StyleManager1
        Me.btnPrev.TabIndex = 92
        Me.btnPrev.Text = "<PREV"
        Me.btnPrev.ThemeAuthor = "Narwin"
        Me.btnPrev.ThemeName = "MetroLite"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNext.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnNext.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnNext.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnNext.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnNext.HoverTextColor = System.Drawing.Color.White
        Me.btnNext.Location = New System.Drawing.Point(86, 316)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnNext.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnNext.NormalTextColor = System.Drawing.Color.White
        Me.btnNext.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNext.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnNext.PressTextColor = System.Drawing.Color.White
        Me.btnNext.Size = New System.Drawing.Size(80, 30)
        Me.btnNext.Style = MetroSet_UI.Design.Style.Light
        Me.btnNext.StyleManager = Me.StyleManager1
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = "NEXT>"
        Me.btnNext.ThemeAuthor = "Narwin"
        Me.btnNext.ThemeName = "MetroLite"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = My.Resources.Resources.Refresh_48px
        Me.btnRefresh.Location = New System.Drawing.Point(959, 316)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(48, 48)
        Me.btnRefresh.TabIndex = 91
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Image = My.Resources.Resources.Edit_48px
        Me.btnEdit.Location = New System.Drawing.Point(1013, 316)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(48, 48)
        Me.btnEdit.TabIndex = 89
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'txtUnit
        '
        Me.txtUnit.AutoCompleteCustomSource = Nothing
        Me.txtUnit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtUnit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtUnit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.txtUnit.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtUnit.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.txtUnit.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.txtUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtUnit.HoverColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtUnit.Image = Nothing
        Me.txtUnit.Lines = Nothing
        Me.txtUnit.Location = New System.Drawing.Point(432, 99)
        Me.txtUnit.MaxLength = 32767
        Me.txtUnit.Multiline = False
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = False
        Me.txtUnit.Size = New System.Drawing.Size(135, 30)
        Me.txtUnit.Style = MetroSet_UI.Design.Style.Light
        Me.txtUnit.StyleManager = Me.StyleManager1
        Me.txtUnit.TabIndex = 87
        Me.txtUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtUnit.ThemeAuthor = "Narwin"
        Me.txtUnit.ThemeName = "MetroLite"
        Me.txtUnit.UseSystemPasswordChar = False
        Me.txtUnit.WatermarkText = ""
        '
        'MetroSetLabel5
        '
        Me.MetroSetLabel5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel5.Location = New System.Drawing.Point(269, 108)
        Me.MetroSetLabel5.Name = "MetroSetLabel5"
        Me.MetroSetLabel5.Size = New System.Drawing.Size(157, 23)
        Me.MetroSetLabel5.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel5.StyleManager = Me.StyleManager1
        Me.MetroSetLabel5.TabIndex = 86
        Me.MetroSetLabel5.Text = "Unit of Measurement:"
        Me.MetroSetLabel5.ThemeAuthor = "Narwin"
        Me.MetroSetLabel5.ThemeName = "MetroLite"
        '
        'txtReorder
        '
        Me.txtReorder.AutoCompleteCustomSource = Nothing
        Me.txtReorder.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txtReorder.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txtReorder.BorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.txtReorder.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtReorder.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.txtReorder.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.txtReorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.txtReorder.HoverColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.txtReorder.Image = Nothing
        Me.txtReorder.Lines = Nothing
        Me.txtReorder.Location = New System.Drawing.Point(128, 99)
        Me.txtReorder.MaxLength = 32767
        Me.txtReorder.Multiline = False
        Me.txtReorder.Name = "txtReorder"
        Me.txtReorder.ReadOnly = False
        Me.txtReorder.Size = New System.Drawing.Size(135, 30)
        Me.txtReorder.Style = MetroSet_UI.Design.Style.Light
        Me.txtReorder.StyleManager = Me.StyleManager1
        Me.txtReorder.TabIndex = 85
        Me.txtReorder.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtReorder.ThemeAuthor = "Narwin"
        Me.txtReorder.ThemeName = "MetroLite"
        Me.txtReorder.UseSystemPasswordChar = False
        Me.txtReorder.WatermarkText = ""
        '
        'cbDesc
        '
        Me.cbDesc.AllowDrop = True
        Me.cbDesc.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbDesc.BackColor = System.Drawing.Color.Transparent
        Me.cbDesc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbDesc.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbDesc.CausesValidation = False
        Me.cbDesc.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbDesc.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.cbDesc.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.cbDesc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbDesc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDesc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDesc.FormattingEnabled = True
        Me.cbDesc.ItemHeight = 20
        Me.cbDesc.Location = New System.Drawing.Point(103, 67)
        Me.cbDesc.Name = "cbDesc"
        Me.cbDesc.SelectedItemBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.cbDesc.SelectedItemForeColor = System.Drawing.Color.White
        Me.cbDesc.Size = New System.Drawing.Size(611, 26)
        Me.cbDesc.Style = MetroSet_UI.Design.Style.Light
        Me.cbDesc.StyleManager = Me.StyleManager1
        Me.cbDesc.TabIndex = 84
        Me.cbDesc.ThemeAuthor = "Narwin"
        Me.cbDesc.ThemeName = "MetroLite"
        '
        'cbItems
        '
        Me.cbItems.AllowDrop = True
        Me.cbItems.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbItems.BackColor = System.Drawing.Color.Transparent
        Me.cbItems.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbItems.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbItems.CausesValidation = False
        Me.cbItems.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbItems.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.cbItems.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.cbItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbItems.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbItems.FormattingEnabled = True
        Me.cbItems.ItemHeight = 20
        Me.cbItems.Location = New System.Drawing.Point(103, 35)
        Me.cbItems.Name = "cbItems"
        Me.cbItems.SelectedItemBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.cbItems.SelectedItemForeColor = System.Drawing.Color.White
        Me.cbItems.Size = New System.Drawing.Size(611, 26)
        Me.cbItems.Style = MetroSet_UI.Design.Style.Light
        Me.cbItems.StyleManager = Me.StyleManager1
        Me.cbItems.TabIndex = 83
        Me.cbItems.ThemeAuthor = "Narwin"
        Me.cbItems.ThemeName = "MetroLite"
        '
        'cbStock
        '
        Me.cbStock.AllowDrop = True
        Me.cbStock.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbStock.BackColor = System.Drawing.Color.Transparent
        Me.cbStock.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbStock.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.cbStock.CausesValidation = False
        Me.cbStock.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cbStock.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.cbStock.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.cbStock.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStock.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStock.FormattingEnabled = True
        Me.cbStock.ItemHeight = 20
        Me.cbStock.Location = New System.Drawing.Point(103, 3)
        Me.cbStock.Name = "cbStock"
        Me.cbStock.SelectedItemBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.cbStock.SelectedItemForeColor = System.Drawing.Color.White
        Me.cbStock.Size = New System.Drawing.Size(611, 26)
        Me.cbStock.Style = MetroSet_UI.Design.Style.Light
        Me.cbStock.StyleManager = Me.StyleManager1
        Me.cbStock.TabIndex = 82
        Me.cbStock.ThemeAuthor = "Narwin"
        Me.cbStock.ThemeName = "MetroLite"
        '
        'MetroSetLabel4
        '
        Me.MetroSetLabel4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel4.Location = New System.Drawing.Point(3, 108)
        Me.MetroSetLabel4.Name = "MetroSetLabel4"
        Me.MetroSetLabel4.Size = New System.Drawing.Size(119, 23)
        Me.MetroSetLabel4.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel4.StyleManager = Me.StyleManager1
        Me.MetroSetLabel4.TabIndex = 80
        Me.MetroSetLabel4.Text = "Re-Order Point:"
        Me.MetroSetLabel4.ThemeAuthor = "Narwin"
        Me.MetroSetLabel4.ThemeName = "MetroLite"
        '
        'MetroSetLabel3
        '
        Me.MetroSetLabel3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel3.Location = New System.Drawing.Point(3, 70)
        Me.MetroSetLabel3.Name = "MetroSetLabel3"
        Me.MetroSetLabel3.Size = New System.Drawing.Size(94, 23)
        Me.MetroSetLabel3.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel3.StyleManager = Me.StyleManager1
        Me.MetroSetLabel3.TabIndex = 79
        Me.MetroSetLabel3.Text = "Description:"
        Me.MetroSetLabel3.ThemeAuthor = "Narwin"
        Me.MetroSetLabel3.ThemeName = "MetroLite"
        '
        'MetroSetLabel2
        '
        Me.MetroSetLabel2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel2.Location = New System.Drawing.Point(3, 38)
        Me.MetroSetLabel2.Name = "MetroSetLabel2"
        Me.MetroSetLabel2.Size = New System.Drawing.Size(94, 23)
        Me.MetroSetLabel2.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel2.StyleManager = Me.StyleManager1
        Me.MetroSetLabel2.TabIndex = 78
        Me.MetroSetLabel2.Text = "Item:"
        Me.MetroSetLabel2.ThemeAuthor = "Narwin"
        Me.MetroSetLabel2.ThemeName = "MetroLite"
        '
        'MetroSetLabel1
        '
        Me.MetroSetLabel1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel1.Location = New System.Drawing.Point(3, 6)
        Me.MetroSetLabel1.Name = "MetroSetLabel1"
        Me.MetroSetLabel1.Size = New System.Drawing.Size(94, 23)
        Me.MetroSetLabel1.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel1.StyleManager = Me.StyleManager1
        Me.MetroSetLabel1.TabIndex = 67
        Me.MetroSetLabel1.Text = "Stock No.:"
        Me.MetroSetLabel1.ThemeAuthor = "Narwin"
        Me.MetroSetLabel1.ThemeName = "MetroLite"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.MetroSetLabel7)
        Me.GroupBox1.Controls.Add(Me.MetroSetLabel6)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.DTTo)
        Me.GroupBox1.Controls.Add(Me.DTFrom)
        Me.GroupBox1.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(856, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(205, 124)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Filter"
        '
        'MetroSetLabel7
        '
        Me.MetroSetLabel7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel7.Location = New System.Drawing.Point(6, 60)
        Me.MetroSetLabel7.Name = "MetroSetLabel7"
        Me.MetroSetLabel7.Size = New System.Drawing.Size(50, 23)
        Me.MetroSetLabel7.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel7.StyleManager = Me.StyleManager1
        Me.MetroSetLabel7.TabIndex = 89
        Me.MetroSetLabel7.Text = "To:"
        Me.MetroSetLabel7.ThemeAuthor = "Narwin"
        Me.MetroSetLabel7.ThemeName = "MetroLite"
        '
        'MetroSetLabel6
        '
        Me.MetroSetLabel6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetroSetLabel6.Location = New System.Drawing.Point(6, 28)
        Me.MetroSetLabel6.Name = "MetroSetLabel6"
        Me.MetroSetLabel6.Size = New System.Drawing.Size(50, 23)
        Me.MetroSetLabel6.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetLabel6.StyleManager = Me.StyleManager1
        Me.MetroSetLabel6.TabIndex = 88
        Me.MetroSetLabel6.Text = "From:"
        Me.MetroSetLabel6.ThemeAuthor = "Narwin"
        Me.MetroSetLabel6.ThemeName = "MetroLite"
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Image = My.Resources.Resources.icons8_Search_16
        Me.btnSearch.Location = New System.Drawing.Point(169, 89)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(30, 30)
        Me.btnSearch.TabIndex = 66
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'DTTo
        '
        Me.DTTo.CustomFormat = "yyyy-MM-dd"
        Me.DTTo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTo.Location = New System.Drawing.Point(71, 57)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(128, 31)
        Me.DTTo.TabIndex = 65
        '
        'DTFrom
        '
        Me.DTFrom.CustomFormat = "yyyy-MM-dd"
        Me.DTFrom.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTFrom.Location = New System.Drawing.Point(71, 25)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(128, 31)
        Me.DTFrom.TabIndex = 62
        '
        'tabNewDelivery
        '
        Me.tabNewDelivery.BaseColor = System.Drawing.Color.White
        Me.tabNewDelivery.ImageIndex = 0
        Me.tabNewDelivery.ImageKey = Nothing
        Me.tabNewDelivery.Location = New System.Drawing.Point(4, 42)
        Me.tabNewDelivery.Name = "tabNewDelivery"
        Me.tabNewDelivery.Size = New System.Drawing.Size(1061, 367)
        Me.tabNewDelivery.Style = MetroSet_UI.Design.Style.Light
        Me.tabNewDelivery.StyleManager = Me.StyleManager1
        Me.tabNewDelivery.TabIndex = 1
        Me.tabNewDelivery.Text = "New Stock Delivery"
        Me.tabNewDelivery.ThemeAuthor = "Narwin"
        Me.tabNewDelivery.ThemeName = "MetroLite"
        Me.tabNewDelivery.ToolTipText = Nothing
        '
        'tabRIS
        '
        Me.tabRIS.BaseColor = System.Drawing.Color.White
        Me.tabRIS.ImageIndex = 0
        Me.tabRIS.ImageKey = Nothing
        Me.tabRIS.Location = New System.Drawing.Point(4, 42)
        Me.tabRIS.Name = "tabRIS"
        Me.tabRIS.Size = New System.Drawing.Size(1061, 367)
        Me.tabRIS.Style = MetroSet_UI.Design.Style.Light
        Me.tabRIS.StyleManager = Me.StyleManager1
        Me.tabRIS.TabIndex = 2
        Me.tabRIS.Text = "Requition and Issuance Form"
        Me.tabRIS.ThemeAuthor = "Narwin"
        Me.tabRIS.ThemeName = "MetroLite"
        Me.tabRIS.ToolTipText = Nothing
        '
        'btnSupplies
        '
        Me.btnSupplies.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSupplies.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSupplies.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnSupplies.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupplies.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSupplies.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSupplies.HoverTextColor = System.Drawing.Color.White
        Me.btnSupplies.Location = New System.Drawing.Point(2, 3)
        Me.btnSupplies.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSupplies.Name = "btnSupplies"
        Me.btnSupplies.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSupplies.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSupplies.NormalTextColor = System.Drawing.Color.White
        Me.btnSupplies.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSupplies.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSupplies.PressTextColor = System.Drawing.Color.White
        Me.btnSupplies.Size = New System.Drawing.Size(143, 56)
        Me.btnSupplies.Style = MetroSet_UI.Design.Style.Light
        Me.btnSupplies.StyleManager = Me.StyleManager1
        Me.btnSupplies.TabIndex = 1
        Me.btnSupplies.Text = "SUPPLIES"
        Me.btnSupplies.ThemeAuthor = "Narwin"
        Me.btnSupplies.ThemeName = "MetroLite"
        '
        'MetroSetPanel1
        '
        Me.MetroSetPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroSetPanel1.BackgroundColor = System.Drawing.Color.White
        Me.MetroSetPanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MetroSetPanel1.BorderThickness = 1
        Me.MetroSetPanel1.Controls.Add(Me.btnHelp)
        Me.MetroSetPanel1.Controls.Add(Me.btnLogin)
        Me.MetroSetPanel1.Controls.Add(Me.btnSetting)
        Me.MetroSetPanel1.Controls.Add(Me.btnReports)
        Me.MetroSetPanel1.Controls.Add(Me.btnPPE)
        Me.MetroSetPanel1.Controls.Add(Me.btnSupplies)
        Me.MetroSetPanel1.Location = New System.Drawing.Point(17, 80)
        Me.MetroSetPanel1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MetroSetPanel1.Name = "MetroSetPanel1"
        Me.MetroSetPanel1.Size = New System.Drawing.Size(1067, 63)
        Me.MetroSetPanel1.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetPanel1.StyleManager = Me.StyleManager1
        Me.MetroSetPanel1.TabIndex = 2
        Me.MetroSetPanel1.ThemeAuthor = "Narwin"
        Me.MetroSetPanel1.ThemeName = "MetroLite"
        '
        'btnHelp
        '
        Me.btnHelp.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHelp.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHelp.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHelp.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHelp.HoverTextColor = System.Drawing.Color.White
        Me.btnHelp.Location = New System.Drawing.Point(647, 3)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHelp.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnHelp.NormalTextColor = System.Drawing.Color.White
        Me.btnHelp.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnHelp.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnHelp.PressTextColor = System.Drawing.Color.White
        Me.btnHelp.Size = New System.Drawing.Size(132, 56)
        Me.btnHelp.Style = MetroSet_UI.Design.Style.Light
        Me.btnHelp.StyleManager = Me.StyleManager1
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = "HELP"
        Me.btnHelp.ThemeAuthor = "Narwin"
        Me.btnHelp.ThemeName = "MetroLite"
        '
        'btnLogin
        '
        Me.btnLogin.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnLogin.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnLogin.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLogin.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnLogin.HoverTextColor = System.Drawing.Color.White
        Me.btnLogin.Location = New System.Drawing.Point(783, 3)
        Me.btnLogin.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnLogin.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnLogin.NormalTextColor = System.Drawing.Color.White
        Me.btnLogin.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogin.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnLogin.PressTextColor = System.Drawing.Color.White
        Me.btnLogin.Size = New System.Drawing.Size(132, 56)
        Me.btnLogin.Style = MetroSet_UI.Design.Style.Light
        Me.btnLogin.StyleManager = Me.StyleManager1
        Me.btnLogin.TabIndex = 5
        Me.btnLogin.Text = "LOG-IN"
        Me.btnLogin.ThemeAuthor = "Narwin"
        Me.btnLogin.ThemeName = "MetroLite"
        '
        'btnSetting
        '
        Me.btnSetting.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSetting.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSetting.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetting.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSetting.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSetting.HoverTextColor = System.Drawing.Color.White
        Me.btnSetting.Location = New System.Drawing.Point(507, 3)
        Me.btnSetting.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSetting.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnSetting.NormalTextColor = System.Drawing.Color.White
        Me.btnSetting.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSetting.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnSetting.PressTextColor = System.Drawing.Color.White
        Me.btnSetting.Size = New System.Drawing.Size(132, 56)
        Me.btnSetting.Style = MetroSet_UI.Design.Style.Light
        Me.btnSetting.StyleManager = Me.StyleManager1
        Me.btnSetting.TabIndex = 4
        Me.btnSetting.Text = "SETTINGS"
        Me.btnSetting.ThemeAuthor = "Narwin"
        Me.btnSetting.ThemeName = "MetroLite"
        '
        'btnReports
        '
        Me.btnReports.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnReports.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnReports.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReports.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnReports.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnReports.HoverTextColor = System.Drawing.Color.White
        Me.btnReports.Location = New System.Drawing.Point(369, 3)
        Me.btnReports.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnReports.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnReports.NormalTextColor = System.Drawing.Color.White
        Me.btnReports.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnReports.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnReports.PressTextColor = System.Drawing.Color.White
        Me.btnReports.Size = New System.Drawing.Size(132, 56)
        Me.btnReports.Style = MetroSet_UI.Design.Style.Light
        Me.btnReports.StyleManager = Me.StyleManager1
        Me.btnReports.TabIndex = 3
        Me.btnReports.Text = "REPORTS"
        Me.btnReports.ThemeAuthor = "Narwin"
        Me.btnReports.ThemeName = "MetroLite"
        '
        'btnPPE
        '
        Me.btnPPE.DisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPPE.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPPE.DisabledForeColor = System.Drawing.Color.Gray
        Me.btnPPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPPE.HoverBorderColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPPE.HoverColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPPE.HoverTextColor = System.Drawing.Color.White
        Me.btnPPE.Location = New System.Drawing.Point(153, 3)
        Me.btnPPE.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btnPPE.Name = "btnPPE"
        Me.btnPPE.NormalBorderColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPPE.NormalColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnPPE.NormalTextColor = System.Drawing.Color.White
        Me.btnPPE.PressBorderColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPPE.PressColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnPPE.PressTextColor = System.Drawing.Color.White
        Me.btnPPE.Size = New System.Drawing.Size(209, 56)
        Me.btnPPE.Style = MetroSet_UI.Design.Style.Light
        Me.btnPPE.StyleManager = Me.StyleManager1
        Me.btnPPE.TabIndex = 2
        Me.btnPPE.Text = "PROPERTY, PLANT & EQUIPMENTS"
        Me.btnPPE.ThemeAuthor = "Narwin"
        Me.btnPPE.ThemeName = "MetroLite"
        '
        'MetroSetControlBox1
        '
        Me.MetroSetControlBox1.CloseHoverBackColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.MetroSetControlBox1.CloseHoverForeColor = System.Drawing.Color.White
        Me.MetroSetControlBox1.CloseNormalForeColor = System.Drawing.Color.Gray
        Me.MetroSetControlBox1.DisabledForeColor = System.Drawing.Color.DimGray
        Me.MetroSetControlBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MetroSetControlBox1.Location = New System.Drawing.Point(1001, 0)
        Me.MetroSetControlBox1.MaximizeBox = True
        Me.MetroSetControlBox1.MaximizeHoverBackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.MetroSetControlBox1.MaximizeHoverForeColor = System.Drawing.Color.Gray
        Me.MetroSetControlBox1.MaximizeNormalForeColor = System.Drawing.Color.Gray
        Me.MetroSetControlBox1.MinimizeBox = True
        Me.MetroSetControlBox1.MinimizeHoverBackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.MetroSetControlBox1.MinimizeHoverForeColor = System.Drawing.Color.Gray
        Me.MetroSetControlBox1.MinimizeNormalForeColor = System.Drawing.Color.Gray
        Me.MetroSetControlBox1.Name = "MetroSetControlBox1"
        Me.MetroSetControlBox1.Size = New System.Drawing.Size(100, 25)
        Me.MetroSetControlBox1.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetControlBox1.StyleManager = Me.StyleManager1
        Me.MetroSetControlBox1.TabIndex = 7
        Me.MetroSetControlBox1.Text = "MetroSetControlBox1"
        Me.MetroSetControlBox1.ThemeAuthor = "Narwin"
        Me.MetroSetControlBox1.ThemeName = "MetroLite"
        '
        'MetroSetPanel2
        '
        Me.MetroSetPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroSetPanel2.BackgroundColor = System.Drawing.Color.White
        Me.MetroSetPanel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.MetroSetPanel2.BorderThickness = 1
        Me.MetroSetPanel2.Controls.Add(Me.MetroSetControlBox1)
        Me.MetroSetPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MetroSetPanel2.Name = "MetroSetPanel2"
        Me.MetroSetPanel2.Size = New System.Drawing.Size(1101, 32)
        Me.MetroSetPanel2.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetPanel2.StyleManager = Me.StyleManager1
        Me.MetroSetPanel2.TabIndex = 8
        Me.MetroSetPanel2.ThemeAuthor = "Narwin"
        Me.MetroSetPanel2.ThemeName = "MetroLite"
        '
        'stpStatus
        '
        Me.stpStatus.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.stpStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRole, Me.lblUsername, Me.lblCurrentDate})
        Me.stpStatus.Location = New System.Drawing.Point(13, 562)
        Me.stpStatus.Name = "stpStatus"
        Me.stpStatus.Size = New System.Drawing.Size(1074, 25)
        Me.stpStatus.TabIndex = 9
        Me.stpStatus.Text = "StatusStrip1"
        '
        'TSRole
        '
        Me.TSRole.Name = "TSRole"
        Me.TSRole.Size = New System.Drawing.Size(39, 20)
        Me.TSRole.Text = "Role"
        '
        'lblUsername
        '
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(75, 20)
        Me.lblUsername.Text = "Username"
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(41, 20)
        Me.lblCurrentDate.Text = "Date"
        '
        'frmMainDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.stpStatus)
        Me.Controls.Add(Me.MetroSetPanel2)
        Me.Controls.Add(Me.MetroSetPanel1)
        Me.Controls.Add(Me.tabSupplies)
        Me.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "frmMainDesign"
        Me.Padding = New System.Windows.Forms.Padding(13, 77, 13, 13)
        Me.StyleManager = Me.StyleManager1
        Me.Text = "DORDEFEN-Supply Office Inventory System"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabSupplies.ResumeLayout(False)
        Me.tabStockCard.ResumeLayout(False)
        Me.MetroSetPanel3.ResumeLayout(False)
        CType(Me.DGStockCard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.MetroSetPanel1.ResumeLayout(False)
        Me.MetroSetPanel2.ResumeLayout(False)
        Me.stpStatus.ResumeLayout(False)
        Me.stpStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabSupplies As MetroSet_UI.Controls.MetroSetTabControl
    Friend WithEvents tabStockCard As MetroSet_UI.Child.MetroSetTabPage
    Friend WithEvents tabNewDelivery As MetroSet_UI.Child.MetroSetTabPage
    Friend WithEvents btnSupplies As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents MetroSetPanel1 As MetroSet_UI.Controls.MetroSetPanel
    Friend WithEvents btnHelp As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents btnLogin As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents btnSetting As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents btnReports As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents btnPPE As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents tabRIS As MetroSet_UI.Child.MetroSetTabPage
    Friend WithEvents MetroSetLabel3 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents MetroSetLabel2 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents MetroSetLabel1 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnSearch As Button
    Friend WithEvents DTTo As DateTimePicker
    Friend WithEvents DTFrom As DateTimePicker
    Friend WithEvents txtUnit As MetroSet_UI.Controls.MetroSetTextBox
    Friend WithEvents MetroSetLabel5 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents txtReorder As MetroSet_UI.Controls.MetroSetTextBox
    Friend WithEvents cbDesc As MetroSet_UI.Controls.MetroSetComboBox
    Friend WithEvents cbItems As MetroSet_UI.Controls.MetroSetComboBox
    Friend WithEvents cbStock As MetroSet_UI.Controls.MetroSetComboBox
    Friend WithEvents MetroSetLabel4 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents MetroSetLabel7 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents MetroSetLabel6 As MetroSet_UI.Controls.MetroSetLabel
    Friend WithEvents DGStockCard As DataGridView
    Friend WithEvents clmDate As DataGridViewTextBoxColumn
    Friend WithEvents clmSupplier As DataGridViewTextBoxColumn
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmOffice As DataGridViewTextBoxColumn
    Friend WithEvents clmBalQty As DataGridViewTextBoxColumn
    Friend WithEvents clmRISNo As DataGridViewTextBoxColumn
    Friend WithEvents btnRefresh As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnPrev As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents btnNext As MetroSet_UI.Controls.MetroSetButton
    Friend WithEvents StyleManager1 As MetroSet_UI.StyleManager
    Friend WithEvents MetroSetControlBox1 As MetroSet_UI.Controls.MetroSetControlBox
    Friend WithEvents btnExport As Button
    Friend WithEvents MetroSetPanel2 As MetroSet_UI.Controls.MetroSetPanel
    Friend WithEvents MetroSetPanel3 As MetroSet_UI.Controls.MetroSetPanel
    Friend WithEvents stpStatus As StatusStrip
    Friend WithEvents TSRole As ToolStripStatusLabel
    Friend WithEvents lblUsername As ToolStripStatusLabel
    Friend WithEvents lblCurrentDate As ToolStripStatusLabel
    Friend WithEvents Timer1 As Timer
End Class
