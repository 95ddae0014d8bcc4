<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPAR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPAR))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dgProperty = New System.Windows.Forms.DataGridView()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPPE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmEstimate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblCode = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbIssName = New System.Windows.Forms.ComboBox()
        Me.txtIssDes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDes = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbRecName = New System.Windows.Forms.ComboBox()
        Me.cbRecDes = New System.Windows.Forms.ComboBox()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 17)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 23)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "Fund Cluster:"
        '
        'dgProperty
        '
        Me.dgProperty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgProperty.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Rockwell", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProperty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgProperty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgProperty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmQTY, Me.clmUnit, Me.clmPPE, Me.clmDesc, Me.clmPropertyNo, Me.clmUnitPrice, Me.clmTotal, Me.clmEstimate})
        Me.dgProperty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgProperty.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgProperty.Location = New System.Drawing.Point(16, 135)
        Me.dgProperty.Margin = New System.Windows.Forms.Padding(4)
        Me.dgProperty.Name = "dgProperty"
        Me.dgProperty.Size = New System.Drawing.Size(1360, 481)
        Me.dgProperty.TabIndex = 86
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.Width = 79
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit of Measure"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.Width = 166
        '
        'clmPPE
        '
        Me.clmPPE.HeaderText = "Property"
        Me.clmPPE.Name = "clmPPE"
        Me.clmPPE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPPE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmPPE.Width = 118
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 122
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property Number"
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.Width = 157
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.Width = 117
        '
        'clmTotal
        '
        Me.clmTotal.HeaderText = "Total Price"
        Me.clmTotal.Name = "clmTotal"
        Me.clmTotal.Width = 124
        '
        'clmEstimate
        '
        Me.clmEstimate.HeaderText = "Estimated Useful Life"
        Me.clmEstimate.Name = "clmEstimate"
        Me.clmEstimate.Width = 181
        '
        'lblCode
        '
        Me.lblCode.AutoSize = True
        Me.lblCode.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode.Location = New System.Drawing.Point(436, 17)
        Me.lblCode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(94, 23)
        Me.lblCode.TabIndex = 92
        Me.lblCode.Text = "PAR No.:"
        '
        'txtCode
        '
        Me.txtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCode.Enabled = False
        Me.txtCode.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(548, 15)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(245, 31)
        Me.txtCode.TabIndex = 91
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(717, 98)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 23)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Designation:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(717, 58)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 23)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Issued By:"
        '
        'cbIssName
        '
        Me.cbIssName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbIssName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbIssName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbIssName.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIssName.FormattingEnabled = True
        Me.cbIssName.Location = New System.Drawing.Point(871, 54)
        Me.cbIssName.Margin = New System.Windows.Forms.Padding(4)
        Me.cbIssName.Name = "cbIssName"
        Me.cbIssName.Size = New System.Drawing.Size(504, 31)
        Me.cbIssName.TabIndex = 88
        '
        'txtIssDes
        '
        Me.txtIssDes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIssDes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIssDes.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIssDes.Location = New System.Drawing.Point(871, 96)
        Me.txtIssDes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIssDes.MaxLength = 50
        Me.txtIssDes.Name = "txtIssDes"
        Me.txtIssDes.Size = New System.Drawing.Size(505, 31)
        Me.txtIssDes.TabIndex = 87
        Me.txtIssDes.Text = "Staff, Supply and Property Office"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(801, 17)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 23)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Date Issued:"
        '
        'dtDes
        '
        Me.dtDes.CustomFormat = ""
        Me.dtDes.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtDes.Location = New System.Drawing.Point(952, 15)
        Me.dtDes.Margin = New System.Windows.Forms.Padding(4)
        Me.dtDes.Name = "dtDes"
        Me.dtDes.Size = New System.Drawing.Size(423, 31)
        Me.dtDes.TabIndex = 86
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 98)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 23)
        Me.Label2.TabIndex = 96
        Me.Label2.Text = "Designation:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 58)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 23)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Received By:"
        '
        'cbRecName
        '
        Me.cbRecName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbRecName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRecName.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRecName.FormattingEnabled = True
        Me.cbRecName.Location = New System.Drawing.Point(183, 54)
        Me.cbRecName.Margin = New System.Windows.Forms.Padding(4)
        Me.cbRecName.Name = "cbRecName"
        Me.cbRecName.Size = New System.Drawing.Size(496, 31)
        Me.cbRecName.TabIndex = 94
        '
        'cbRecDes
        '
        Me.cbRecDes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbRecDes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbRecDes.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRecDes.FormattingEnabled = True
        Me.cbRecDes.Location = New System.Drawing.Point(183, 95)
        Me.cbRecDes.Margin = New System.Windows.Forms.Padding(4)
        Me.cbRecDes.Name = "cbRecDes"
        Me.cbRecDes.Size = New System.Drawing.Size(496, 31)
        Me.cbRecDes.TabIndex = 97
        '
        'txtFund
        '
        Me.txtFund.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFund.Enabled = False
        Me.txtFund.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFund.Location = New System.Drawing.Point(183, 15)
        Me.txtFund.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFund.MaxLength = 50
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(245, 31)
        Me.txtFund.TabIndex = 84
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = My.Resources.Resources.Save_48px
        Me.btnSave.Location = New System.Drawing.Point(1240, 624)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(64, 59)
        Me.btnSave.TabIndex = 89
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(1312, 624)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 59)
        Me.btnClose.TabIndex = 90
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmPAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1392, 698)
        Me.Controls.Add(Me.cbRecDes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbRecName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbIssName)
        Me.Controls.Add(Me.dtDes)
        Me.Controls.Add(Me.txtIssDes)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgProperty)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtFund)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmPAR"
        CType(Me.dgProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As Label
    Friend WithEvents dgProperty As DataGridView
    Friend WithEvents btnSave As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents clmQTY As DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As DataGridViewTextBoxColumn
    Friend WithEvents clmPPE As DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As DataGridViewComboBoxColumn
    Friend WithEvents clmPropertyNo As DataGridViewComboBoxColumn
    Friend WithEvents clmUnitPrice As DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As DataGridViewTextBoxColumn
    Friend WithEvents clmEstimate As DataGridViewTextBoxColumn
    Friend WithEvents lblCode As Label
    Public WithEvents txtCode As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Public WithEvents cbIssName As ComboBox
    Public WithEvents txtIssDes As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents dtDes As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Public WithEvents cbRecName As ComboBox
    Public WithEvents cbRecDes As ComboBox
    Public WithEvents txtFund As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
