<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPTR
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgTransfer = New System.Windows.Forms.DataGridView()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCondition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.dgSummary = New System.Windows.Forms.DataGridView()
        Me.clmDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTransferType = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.txtToOfficer = New System.Windows.Forms.TextBox()
        Me.txtFromOfficer = New System.Windows.Forms.TextBox()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DTFrom = New System.Windows.Forms.DateTimePicker()
        Me.DTTo = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnListNext = New System.Windows.Forms.Button()
        Me.btnListPrev = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgTransfer
        '
        Me.dgTransfer.AllowUserToAddRows = False
        Me.dgTransfer.AllowUserToDeleteRows = False
        Me.dgTransfer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.dgTransfer.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgTransfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTransfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDate, Me.clmPropertyNo, Me.clmDesc, Me.clmQTY, Me.clmUnit, Me.clmValue, Me.clmTotal, Me.clmCondition})
        Me.dgTransfer.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgTransfer.Location = New System.Drawing.Point(7, 308)
        Me.dgTransfer.Margin = New System.Windows.Forms.Padding(4)
        Me.dgTransfer.Name = "dgTransfer"
        Me.dgTransfer.ReadOnly = True
        Me.dgTransfer.Size = New System.Drawing.Size(747, 247)
        Me.dgTransfer.TabIndex = 12
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Date Acquired"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 157
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.ReadOnly = True
        Me.clmPropertyNo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPropertyNo.Width = 143
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDesc.Width = 147
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.ReadOnly = True
        Me.clmQTY.Width = 78
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.ReadOnly = True
        Me.clmUnit.Width = 77
        '
        'clmValue
        '
        Me.clmValue.HeaderText = "Unit Value"
        Me.clmValue.Name = "clmValue"
        Me.clmValue.ReadOnly = True
        Me.clmValue.Width = 124
        '
        'clmTotal
        '
        Me.clmTotal.HeaderText = "Total Value"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.ReadOnly = True
        Me.clmTotal.Width = 133
        '
        'clmCondition
        '
        Me.clmCondition.HeaderText = "Condition of PPE"
        Me.clmCondition.Name = "clmCondition"
        Me.clmCondition.ReadOnly = True
        Me.clmCondition.Width = 148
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
        Me.lblTitle.Size = New System.Drawing.Size(1294, 33)
        Me.lblTitle.TabIndex = 134
        Me.lblTitle.Text = "Property Transfer Report"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgSummary
        '
        Me.dgSummary.AllowUserToAddRows = False
        Me.dgSummary.AllowUserToDeleteRows = False
        Me.dgSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgSummary.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSummary.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgSummary.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSummary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmDelete})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSummary.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgSummary.Location = New System.Drawing.Point(12, 164)
        Me.dgSummary.MultiSelect = False
        Me.dgSummary.Name = "dgSummary"
        Me.dgSummary.ReadOnly = True
        Me.dgSummary.RowTemplate.Height = 24
        Me.dgSummary.Size = New System.Drawing.Size(529, 445)
        Me.dgSummary.TabIndex = 5
        '
        'clmDelete
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmDelete.DefaultCellStyle = DataGridViewCellStyle9
        Me.clmDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmDelete.HeaderText = ""
        Me.clmDelete.Name = "clmDelete"
        Me.clmDelete.ReadOnly = True
        Me.clmDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmDelete.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmDelete.Width = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 115)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 23)
        Me.Label12.TabIndex = 154
        Me.Label12.Text = "Office:"
        '
        'dtDate
        '
        Me.dtDate.CustomFormat = "yyyy-MM-dd hh:mm tt"
        Me.dtDate.Enabled = False
        Me.dtDate.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(308, 152)
        Me.dtDate.Margin = New System.Windows.Forms.Padding(4)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.Size = New System.Drawing.Size(438, 31)
        Me.dtDate.TabIndex = 147
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 155)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 23)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "Date of Transfer:"
        '
        'txtTransferType
        '
        Me.txtTransferType.Enabled = False
        Me.txtTransferType.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransferType.Location = New System.Drawing.Point(308, 191)
        Me.txtTransferType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTransferType.Name = "txtTransferType"
        Me.txtTransferType.Size = New System.Drawing.Size(438, 31)
        Me.txtTransferType.TabIndex = 152
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 191)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 23)
        Me.Label6.TabIndex = 151
        Me.Label6.Text = "Transfer Type:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 76)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 23)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Accountable Officer:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 37)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(261, 23)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "From Accountable Officer:"
        '
        'txtSearch
        '
        Me.txtSearch.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(105, 46)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(323, 31)
        Me.txtSearch.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 23)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "Search:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtFund)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtReason)
        Me.GroupBox1.Controls.Add(Me.txtOffice)
        Me.GroupBox1.Controls.Add(Me.txtToOfficer)
        Me.GroupBox1.Controls.Add(Me.txtFromOfficer)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtTransferType)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dgTransfer)
        Me.GroupBox1.Controls.Add(Me.dtDate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(547, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(761, 562)
        Me.GroupBox1.TabIndex = 158
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PTR Details"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 269)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 23)
        Me.Label9.TabIndex = 167
        Me.Label9.Text = "Fund Cluster:"
        '
        'txtFund
        '
        Me.txtFund.Enabled = False
        Me.txtFund.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFund.Location = New System.Drawing.Point(308, 269)
        Me.txtFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(438, 31)
        Me.txtFund.TabIndex = 168
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 230)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(171, 23)
        Me.Label8.TabIndex = 165
        Me.Label8.Text = "Transfer Reason:"
        '
        'txtReason
        '
        Me.txtReason.Enabled = False
        Me.txtReason.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason.Location = New System.Drawing.Point(308, 230)
        Me.txtReason.Margin = New System.Windows.Forms.Padding(4)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(438, 31)
        Me.txtReason.TabIndex = 166
        '
        'txtOffice
        '
        Me.txtOffice.Enabled = False
        Me.txtOffice.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffice.Location = New System.Drawing.Point(308, 113)
        Me.txtOffice.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOffice.Name = "txtOffice"
        Me.txtOffice.Size = New System.Drawing.Size(438, 31)
        Me.txtOffice.TabIndex = 164
        '
        'txtToOfficer
        '
        Me.txtToOfficer.Enabled = False
        Me.txtToOfficer.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToOfficer.Location = New System.Drawing.Point(308, 74)
        Me.txtToOfficer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtToOfficer.Name = "txtToOfficer"
        Me.txtToOfficer.Size = New System.Drawing.Size(438, 31)
        Me.txtToOfficer.TabIndex = 163
        '
        'txtFromOfficer
        '
        Me.txtFromOfficer.Enabled = False
        Me.txtFromOfficer.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromOfficer.Location = New System.Drawing.Point(308, 35)
        Me.txtFromOfficer.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFromOfficer.Name = "txtFromOfficer"
        Me.txtFromOfficer.Size = New System.Drawing.Size(438, 31)
        Me.txtFromOfficer.TabIndex = 162
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.Edit_File_48px
        Me.btnEdit.Location = New System.Drawing.Point(1260, 613)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(48, 48)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.Image = My.Resources.Resources.icons8_Search_16
        Me.btnSearch.Location = New System.Drawing.Point(436, 45)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(40, 37)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.DTFrom)
        Me.GroupBox2.Controls.Add(Me.DTTo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 84)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(529, 74)
        Me.GroupBox2.TabIndex = 161
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Date Filter"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 38)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 23)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "From:"
        '
        'DTFrom
        '
        Me.DTFrom.CustomFormat = "yyyy-MM-dd"
        Me.DTFrom.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTFrom.Location = New System.Drawing.Point(82, 32)
        Me.DTFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DTFrom.Name = "DTFrom"
        Me.DTFrom.Size = New System.Drawing.Size(166, 31)
        Me.DTFrom.TabIndex = 3
        '
        'DTTo
        '
        Me.DTTo.CustomFormat = "yyyy-MM-dd"
        Me.DTTo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTTo.Location = New System.Drawing.Point(321, 32)
        Me.DTTo.Margin = New System.Windows.Forms.Padding(4)
        Me.DTTo.Name = "DTTo"
        Me.DTTo.Size = New System.Drawing.Size(170, 31)
        Me.DTTo.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(274, 38)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 23)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "To:"
        '
        'btnListNext
        '
        Me.btnListNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListNext.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListNext.Location = New System.Drawing.Point(121, 616)
        Me.btnListNext.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListNext.Name = "btnListNext"
        Me.btnListNext.Size = New System.Drawing.Size(100, 44)
        Me.btnListNext.TabIndex = 162
        Me.btnListNext.Text = "Next"
        Me.btnListNext.UseVisualStyleBackColor = True
        '
        'btnListPrev
        '
        Me.btnListPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListPrev.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListPrev.Location = New System.Drawing.Point(13, 616)
        Me.btnListPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.btnListPrev.Name = "btnListPrev"
        Me.btnListPrev.Size = New System.Drawing.Size(100, 44)
        Me.btnListPrev.TabIndex = 163
        Me.btnListPrev.Text = "Prev."
        Me.btnListPrev.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'frmPTR
        '
        Me.AcceptButton = Me.btnSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1320, 673)
        Me.Controls.Add(Me.btnListNext)
        Me.Controls.Add(Me.btnListPrev)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgSummary)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "frmPTR"
        Me.Text = "Property Transfer Report"
        CType(Me.dgTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgTransfer As DataGridView
    Friend WithEvents lblTitle As Label
    Friend WithEvents dgSummary As DataGridView
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnSearch As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DTFrom As DateTimePicker
    Friend WithEvents DTTo As DateTimePicker
    Friend WithEvents Label5 As Label
    Private WithEvents Label12 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Friend WithEvents dtDate As DateTimePicker
    Friend WithEvents txtTransferType As TextBox
    Private WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtFromOfficer As TextBox
    Friend WithEvents txtOffice As TextBox
    Friend WithEvents txtToOfficer As TextBox
    Friend WithEvents clmDate As DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyNo As DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As DataGridViewTextBoxColumn
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmValue As DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As DataGridViewTextBoxColumn
    Friend WithEvents clmCondition As DataGridViewTextBoxColumn
    Private WithEvents Label8 As Label
    Friend WithEvents txtReason As TextBox
    Private WithEvents Label9 As Label
    Friend WithEvents txtFund As TextBox
    Friend WithEvents btnListNext As Button
    Friend WithEvents btnListPrev As Button
    Friend WithEvents clmDelete As DataGridViewButtonColumn
    Friend WithEvents Timer1 As Timer
End Class
