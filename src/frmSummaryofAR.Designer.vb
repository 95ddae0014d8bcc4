<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSummaryofAR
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOfficer = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnListPrev = New System.Windows.Forms.Button()
        Me.DGList = New System.Windows.Forms.DataGridView()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnListNext = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.LblARNo = New System.Windows.Forms.Label()
        Me.DGItems = New System.Windows.Forms.DataGridView()
        Me.clmEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmClaim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmFund = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DGItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(4, 46)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 23)
        Me.Label8.TabIndex = 126
        Me.Label8.Text = "From Officer:"
        '
        'txtOfficer
        '
        Me.txtOfficer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtOfficer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtOfficer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOfficer.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOfficer.Location = New System.Drawing.Point(145, 44)
        Me.txtOfficer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOfficer.MaxLength = 50
        Me.txtOfficer.Name = "txtOfficer"
        Me.txtOfficer.Size = New System.Drawing.Size(320, 32)
        Me.txtOfficer.TabIndex = 125
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(387, 6)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(159, 23)
        Me.Label9.TabIndex = 123
        Me.Label9.Text = "Date Returned:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 86)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 23)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Reason:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 7)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 23)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "AR No.:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(473, 47)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 23)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "Office:"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Image = Global.SupplyOffice_IS.My.Resources.Resources.Refresh_48px
        Me.btnRefresh.Location = New System.Drawing.Point(704, 506)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(64, 59)
        Me.btnRefresh.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Refresh Form")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatAppearance.BorderSize = 0
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Image = Global.SupplyOffice_IS.My.Resources.Resources.excel_px
        Me.btnExport.Location = New System.Drawing.Point(775, 505)
        Me.btnExport.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(64, 59)
        Me.btnExport.TabIndex = 103
        Me.ToolTip1.SetToolTip(Me.btnExport, "Print PO Details")
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnListPrev
        '
        Me.btnListPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListPrev.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListPrev.Location = New System.Drawing.Point(13, 606)
        Me.btnListPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListPrev.Name = "btnListPrev"
        Me.btnListPrev.Size = New System.Drawing.Size(100, 44)
        Me.btnListPrev.TabIndex = 110
        Me.btnListPrev.Text = "Prev."
        Me.btnListPrev.UseVisualStyleBackColor = True
        '
        'DGList
        '
        Me.DGList.AllowUserToAddRows = False
        Me.DGList.AllowUserToDeleteRows = False
        Me.DGList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DGList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmEdit, Me.clmDelete})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGList.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGList.Location = New System.Drawing.Point(12, 211)
        Me.DGList.Name = "DGList"
        Me.DGList.ReadOnly = True
        Me.DGList.RowTemplate.Height = 24
        Me.DGList.Size = New System.Drawing.Size(476, 388)
        Me.DGList.TabIndex = 106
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
        Me.lblTitle.Size = New System.Drawing.Size(1335, 33)
        Me.lblTitle.TabIndex = 105
        Me.lblTitle.Text = "Summary of AR"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(12, 45)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(476, 160)
        Me.Panel1.TabIndex = 107
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Image = Global.SupplyOffice_IS.My.Resources.Resources.icons8_Search_16
        Me.btnSearch.Location = New System.Drawing.Point(432, 4)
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
        Me.GroupBox2.Location = New System.Drawing.Point(3, 43)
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
        Me.DTFrom.CustomFormat = "yyyy-MM-dd"
        Me.DTFrom.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTFrom.Location = New System.Drawing.Point(82, 32)
        Me.DTFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(237, 31)
        Me.DTFrom.TabIndex = 77
        '
        'DTTo
        '
        Me.DTTo.CustomFormat = "yyyy-MM-dd"
        Me.DTTo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTo.Location = New System.Drawing.Point(83, 71)
        Me.DTTo.Margin = New System.Windows.Forms.Padding(4)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(236, 31)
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
        Me.txtSearch.Location = New System.Drawing.Point(95, 4)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.MaxLength = 50
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(329, 32)
        Me.txtSearch.TabIndex = 113
        '
        'btnListNext
        '
        Me.btnListNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListNext.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListNext.Location = New System.Drawing.Point(121, 606)
        Me.btnListNext.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListNext.Name = "btnListNext"
        Me.btnListNext.Size = New System.Drawing.Size(100, 44)
        Me.btnListNext.TabIndex = 109
        Me.btnListNext.Text = "Next"
        Me.btnListNext.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(494, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(855, 605)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "AR Details"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TxtDate)
        Me.Panel2.Controls.Add(Me.txtOffice)
        Me.Panel2.Controls.Add(Me.txtReason)
        Me.Panel2.Controls.Add(Me.LblARNo)
        Me.Panel2.Controls.Add(Me.btnRefresh)
        Me.Panel2.Controls.Add(Me.DGItems)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtOfficer)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.btnExport)
        Me.Panel2.Location = New System.Drawing.Point(6, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(843, 568)
        Me.Panel2.TabIndex = 0
        '
        'TxtDate
        '
        Me.TxtDate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.TxtDate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TxtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDate.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDate.Location = New System.Drawing.Point(554, 4)
        Me.TxtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtDate.MaxLength = 50
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.Size = New System.Drawing.Size(285, 32)
        Me.TxtDate.TabIndex = 133
        '
        'txtOffice
        '
        Me.txtOffice.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtOffice.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtOffice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOffice.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffice.Location = New System.Drawing.Point(554, 44)
        Me.txtOffice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOffice.MaxLength = 50
        Me.txtOffice.Name = "txtOffice"
        Me.txtOffice.Size = New System.Drawing.Size(285, 32)
        Me.txtOffice.TabIndex = 132
        '
        'txtReason
        '
        Me.txtReason.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtReason.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtReason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReason.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.Location = New System.Drawing.Point(145, 84)
        Me.txtReason.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReason.MaxLength = 50
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(694, 32)
        Me.txtReason.TabIndex = 131
        '
        'LblARNo
        '
        Me.LblARNo.AutoSize = True
        Me.LblARNo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblARNo.Location = New System.Drawing.Point(141, 7)
        Me.LblARNo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblARNo.Name = "LblARNo"
        Me.LblARNo.Size = New System.Drawing.Size(122, 23)
        Me.LblARNo.TabIndex = 130
        Me.LblARNo.Text = "AR Number"
        '
        'DGItems
        '
        Me.DGItems.AllowUserToAddRows = False
        Me.DGItems.AllowUserToDeleteRows = False
        Me.DGItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGItems.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmClaim, Me.clmQTY, Me.clmUnit, Me.clmDesc, Me.clmUnitPrice, Me.clmFund, Me.clmPropertyNo, Me.clmStatus})
        Me.DGItems.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGItems.Location = New System.Drawing.Point(4, 124)
        Me.DGItems.Margin = New System.Windows.Forms.Padding(4)
        Me.DGItems.MultiSelect = False
        Me.DGItems.Name = "DGItems"
        Me.DGItems.ReadOnly = True
        Me.DGItems.Size = New System.Drawing.Size(835, 373)
        Me.DGItems.TabIndex = 127
        '
        'clmEdit
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmEdit.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmEdit.HeaderText = ""
        Me.clmEdit.Name = "clmEdit"
        Me.clmEdit.ReadOnly = True
        Me.clmEdit.Width = 5
        '
        'clmDelete
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmDelete.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmDelete.HeaderText = ""
        Me.clmDelete.Name = "clmDelete"
        Me.clmDelete.ReadOnly = True
        Me.clmDelete.Width = 5
        '
        'clmClaim
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmClaim.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmClaim.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmClaim.HeaderText = ""
        Me.clmClaim.Name = "clmClaim"
        Me.clmClaim.ReadOnly = True
        Me.clmClaim.Width = 5
        '
        'clmQTY
        '
        Me.clmQTY.DataPropertyName = "qty"
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.Width = 77
        '
        'clmUnit
        '
        Me.clmUnit.DataPropertyName = "unit"
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmUnit.Width = 51
        '
        'clmDesc
        '
        Me.clmDesc.DataPropertyName = "Description"
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 123
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.DataPropertyName = "amount"
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.ReadOnly = True
        Me.clmUnitPrice.Width = 127
        '
        'clmFund
        '
        Me.clmFund.DataPropertyName = "fund_cluster"
        Me.clmFund.HeaderText = "Fund Cluster"
        Me.clmFund.Name = "clmFund"
        Me.clmFund.ReadOnly = True
        Me.clmFund.Width = 160
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.DataPropertyName = "pro_no"
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.ReadOnly = True
        Me.clmPropertyNo.Width = 160
        '
        'clmStatus
        '
        Me.clmStatus.HeaderText = "Status"
        Me.clmStatus.Name = "clmStatus"
        Me.clmStatus.ReadOnly = True
        Me.clmStatus.Width = 97
        '
        'frmSummaryofAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1361, 663)
        Me.Controls.Add(Me.btnListPrev)
        Me.Controls.Add(Me.DGList)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnListNext)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmSummaryofAR"
        Me.Text = "frmSummaryofAR"
        CType(Me.DGList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DGItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label8 As Label
    Public WithEvents txtOfficer As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents btnExport As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnRefresh As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents btnListPrev As Button
    Friend WithEvents DGList As DataGridView
    Friend WithEvents lblTitle As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnSearch As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents DTFrom As DateTimePicker
    Friend WithEvents DTTo As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Public WithEvents txtSearch As TextBox
    Friend WithEvents btnListNext As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Panel2 As Panel
    Public WithEvents DGItems As DataGridView
    Public WithEvents TxtDate As TextBox
    Public WithEvents txtOffice As TextBox
    Public WithEvents txtReason As TextBox
    Friend WithEvents LblARNo As Label
    Friend WithEvents clmEdit As DataGridViewButtonColumn
    Friend WithEvents clmDelete As DataGridViewButtonColumn
    Friend WithEvents clmClaim As DataGridViewButtonColumn
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As DataGridViewTextBoxColumn
    Friend WithEvents clmFund As DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyNo As DataGridViewTextBoxColumn
    Friend WithEvents clmStatus As DataGridViewTextBoxColumn
End Class
