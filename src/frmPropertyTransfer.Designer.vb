<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyTransfer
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPTR = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFromOfficer = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtToOfficer = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPAR = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtICS = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.checkboxDonation = New System.Windows.Forms.CheckBox()
        Me.checkboxReloc = New System.Windows.Forms.CheckBox()
        Me.checkboxReass = New System.Windows.Forms.CheckBox()
        Me.checkboxOthers = New System.Windows.Forms.CheckBox()
        Me.txtOthers = New System.Windows.Forms.TextBox()
        Me.dgTransfer = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dgPAR = New System.Windows.Forms.DataGridView()
        Me.dgICS = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.clmRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmDateAcq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmCondition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARLife = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSPropertyNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSLife = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgTransfer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgPAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgICS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Text = "PROPERTY TRANSFER REPORT"
        Me.lblTitle.Font = New System.Drawing.Font("Century Gothic", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Text = "Fund Cluster:"
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        '
        'txtFund
        '
        Me.txtFund.Location = New System.Drawing.Point(170, 42)
        Me.txtFund.Size = New System.Drawing.Size(200, 24)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(400, 45)
        Me.Label2.Text = "PTR No.:"
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        '
        'txtPTR
        '
        Me.txtPTR.Location = New System.Drawing.Point(480, 42)
        Me.txtPTR.Size = New System.Drawing.Size(200, 24)
        Me.txtPTR.ReadOnly = True
        Me.txtPTR.Name = "txtPTR"
        Me.txtPTR.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(710, 45)
        Me.Label3.Text = "Date:"
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        '
        'dtDate
        '
        Me.dtDate.Location = New System.Drawing.Point(770, 42)
        Me.dtDate.Size = New System.Drawing.Size(300, 24)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 80)
        Me.Label4.Text = "From Accountable Officer:"
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 7
        '
        'txtFromOfficer
        '
        Me.txtFromOfficer.Location = New System.Drawing.Point(220, 77)
        Me.txtFromOfficer.Size = New System.Drawing.Size(300, 24)
        Me.txtFromOfficer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtFromOfficer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtFromOfficer.Name = "txtFromOfficer"
        Me.txtFromOfficer.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(540, 80)
        Me.Label5.Text = "To Accountable Officer:"
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        '
        'txtToOfficer
        '
        Me.txtToOfficer.Location = New System.Drawing.Point(730, 77)
        Me.txtToOfficer.Size = New System.Drawing.Size(340, 24)
        Me.txtToOfficer.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtToOfficer.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtToOfficer.Name = "txtToOfficer"
        Me.txtToOfficer.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 115)
        Me.Label6.Text = "Office:"
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        '
        'txtOffice
        '
        Me.txtOffice.Location = New System.Drawing.Point(220, 112)
        Me.txtOffice.Size = New System.Drawing.Size(300, 24)
        Me.txtOffice.Name = "txtOffice"
        Me.txtOffice.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(540, 115)
        Me.Label7.Text = "PAR No.:"
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        '
        'txtPAR
        '
        Me.txtPAR.Location = New System.Drawing.Point(610, 112)
        Me.txtPAR.Size = New System.Drawing.Size(170, 24)
        Me.txtPAR.Name = "txtPAR"
        Me.txtPAR.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(800, 115)
        Me.Label8.Text = "ICS No.:"
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        '
        'txtICS
        '
        Me.txtICS.Location = New System.Drawing.Point(870, 112)
        Me.txtICS.Size = New System.Drawing.Size(200, 24)
        Me.txtICS.Name = "txtICS"
        Me.txtICS.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 145)
        Me.GroupBox1.Size = New System.Drawing.Size(1058, 55)
        Me.GroupBox1.Text = "Transfer Type"
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 17
        '
        'checkboxDonation
        '
        Me.checkboxDonation.AutoSize = True
        Me.checkboxDonation.Location = New System.Drawing.Point(15, 22)
        Me.checkboxDonation.Text = "Donation"
        Me.checkboxDonation.Name = "checkboxDonation"
        Me.checkboxDonation.TabIndex = 18
        '
        'checkboxReloc
        '
        Me.checkboxReloc.AutoSize = True
        Me.checkboxReloc.Location = New System.Drawing.Point(165, 22)
        Me.checkboxReloc.Text = "Relocation"
        Me.checkboxReloc.Name = "checkboxReloc"
        Me.checkboxReloc.TabIndex = 19
        '
        'checkboxReass
        '
        Me.checkboxReass.AutoSize = True
        Me.checkboxReass.Location = New System.Drawing.Point(315, 22)
        Me.checkboxReass.Text = "Reassignment"
        Me.checkboxReass.Name = "checkboxReass"
        Me.checkboxReass.TabIndex = 20
        '
        'checkboxOthers
        '
        Me.checkboxOthers.AutoSize = True
        Me.checkboxOthers.Location = New System.Drawing.Point(485, 22)
        Me.checkboxOthers.Text = "Others (Specify):"
        Me.checkboxOthers.Name = "checkboxOthers"
        Me.checkboxOthers.TabIndex = 21
        '
        'txtOthers
        '
        Me.txtOthers.Location = New System.Drawing.Point(660, 20)
        Me.txtOthers.Size = New System.Drawing.Size(380, 24)
        Me.txtOthers.Name = "txtOthers"
        Me.txtOthers.TabIndex = 22
        '
        'dgTransfer
        '
        Me.dgTransfer.AllowUserToDeleteRows = False
        Me.dgTransfer.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgTransfer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTransfer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmRemove, Me.clmDateAcq, Me.clmPropertyNo, Me.clmDesc, Me.clmQTY, Me.clmUnit, Me.clmValue, Me.clmTotal, Me.clmCondition})
        Me.dgTransfer.Location = New System.Drawing.Point(12, 210)
        Me.dgTransfer.Size = New System.Drawing.Size(1058, 190)
        Me.dgTransfer.Name = "dgTransfer"
        Me.dgTransfer.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 410)
        Me.Label9.Text = "Reason for Transfer:"
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 24
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(170, 407)
        Me.txtReason.Size = New System.Drawing.Size(900, 24)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 442)
        Me.Label10.Text = "Property Acknowledgement Receipt (15,000 and above):"
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(545, 442)
        Me.Label11.Text = "Inventory Custodian Slip (below 15,000):"
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 27
        '
        'dgPAR
        '
        Me.dgPAR.AllowUserToAddRows = False
        Me.dgPAR.AllowUserToDeleteRows = False
        Me.dgPAR.ReadOnly = True
        Me.dgPAR.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgPAR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPAR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmPARQTY, Me.clmPARUnit, Me.clmPARItem, Me.clmPARDesc, Me.clmPARPropertyNo, Me.clmPARUnitCost, Me.clmPARTotal, Me.clmPARLife})
        Me.dgPAR.Location = New System.Drawing.Point(12, 465)
        Me.dgPAR.Size = New System.Drawing.Size(525, 170)
        Me.dgPAR.Name = "dgPAR"
        Me.dgPAR.TabIndex = 28
        '
        'dgICS
        '
        Me.dgICS.AllowUserToAddRows = False
        Me.dgICS.AllowUserToDeleteRows = False
        Me.dgICS.ReadOnly = True
        Me.dgICS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgICS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgICS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmICSQTY, Me.clmICSUnit, Me.clmICSItem, Me.clmICSDesc, Me.clmICSPropertyNo, Me.clmICSUnitCost, Me.clmICSTotal, Me.clmICSLife})
        Me.dgICS.Location = New System.Drawing.Point(545, 465)
        Me.dgICS.Size = New System.Drawing.Size(525, 170)
        Me.dgICS.Name = "dgICS"
        Me.dgICS.TabIndex = 29
        '
        'btnSave
        '
        Me.btnSave.Image = Global.SupplyOffice_IS.My.Resources.Resources.Save_48px
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(820, 645)
        Me.btnSave.Size = New System.Drawing.Size(120, 50)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 30
        '
        'btnClose
        '
        Me.btnClose.Image = Global.SupplyOffice_IS.My.Resources.Resources.Cancel_48px
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(950, 645)
        Me.btnClose.Size = New System.Drawing.Size(120, 50)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 31
        '
        'clmRemove
        '
        Me.clmRemove.HeaderText = ""
        Me.clmRemove.Name = "clmRemove"
        Me.clmRemove.Text = "Remove"
        '
        'clmDateAcq
        '
        Me.clmDateAcq.HeaderText = "Date Acquired"
        Me.clmDateAcq.Name = "clmDateAcq"
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.Name = "clmPropertyNo"
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        '
        'clmValue
        '
        Me.clmValue.HeaderText = "Unit Value"
        Me.clmValue.Name = "clmValue"
        '
        'clmTotal
        '
        Me.clmTotal.HeaderText = "Total Value"
        Me.clmTotal.Name = "clmTotal"
        '
        'clmCondition
        '
        Me.clmCondition.HeaderText = "Condition of PPE"
        Me.clmCondition.Name = "clmCondition"
        '
        'clmPARQTY
        '
        Me.clmPARQTY.HeaderText = "QTY"
        Me.clmPARQTY.Name = "clmPARQTY"
        '
        'clmPARUnit
        '
        Me.clmPARUnit.HeaderText = "Unit"
        Me.clmPARUnit.Name = "clmPARUnit"
        '
        'clmPARItem
        '
        Me.clmPARItem.HeaderText = "Property"
        Me.clmPARItem.Name = "clmPARItem"
        '
        'clmPARDesc
        '
        Me.clmPARDesc.HeaderText = "Description"
        Me.clmPARDesc.Name = "clmPARDesc"
        '
        'clmPARPropertyNo
        '
        Me.clmPARPropertyNo.HeaderText = "Property No."
        Me.clmPARPropertyNo.Name = "clmPARPropertyNo"
        '
        'clmPARUnitCost
        '
        Me.clmPARUnitCost.HeaderText = "Unit Cost"
        Me.clmPARUnitCost.Name = "clmPARUnitCost"
        '
        'clmPARTotal
        '
        Me.clmPARTotal.HeaderText = "Total Cost"
        Me.clmPARTotal.Name = "clmPARTotal"
        '
        'clmPARLife
        '
        Me.clmPARLife.HeaderText = "Est. Useful Life"
        Me.clmPARLife.Name = "clmPARLife"
        '
        'clmICSQTY
        '
        Me.clmICSQTY.HeaderText = "QTY"
        Me.clmICSQTY.Name = "clmICSQTY"
        '
        'clmICSUnit
        '
        Me.clmICSUnit.HeaderText = "Unit"
        Me.clmICSUnit.Name = "clmICSUnit"
        '
        'clmICSItem
        '
        Me.clmICSItem.HeaderText = "Property"
        Me.clmICSItem.Name = "clmICSItem"
        '
        'clmICSDesc
        '
        Me.clmICSDesc.HeaderText = "Description"
        Me.clmICSDesc.Name = "clmICSDesc"
        '
        'clmICSPropertyNo
        '
        Me.clmICSPropertyNo.HeaderText = "Property No."
        Me.clmICSPropertyNo.Name = "clmICSPropertyNo"
        '
        'clmICSUnitCost
        '
        Me.clmICSUnitCost.HeaderText = "Unit Cost"
        Me.clmICSUnitCost.Name = "clmICSUnitCost"
        '
        'clmICSTotal
        '
        Me.clmICSTotal.HeaderText = "Total Cost"
        Me.clmICSTotal.Name = "clmICSTotal"
        '
        'clmICSLife
        '
        Me.clmICSLife.HeaderText = "Est. Useful Life"
        Me.clmICSLife.Name = "clmICSLife"
        '
        'frmPropertyTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1082, 705)
        Me.GroupBox1.Controls.Add(Me.checkboxDonation)
        Me.GroupBox1.Controls.Add(Me.checkboxReloc)
        Me.GroupBox1.Controls.Add(Me.checkboxReass)
        Me.GroupBox1.Controls.Add(Me.checkboxOthers)
        Me.GroupBox1.Controls.Add(Me.txtOthers)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFund)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPTR)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFromOfficer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtToOfficer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtOffice)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPAR)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtICS)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgTransfer)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.dgPAR)
        Me.Controls.Add(Me.dgICS)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmPropertyTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Property Accountability Transfer"
        CType(Me.dgTransfer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgPAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgICS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFund As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPTR As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFromOfficer As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtToOfficer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOffice As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPAR As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtICS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents checkboxDonation As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxReloc As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxReass As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxOthers As System.Windows.Forms.CheckBox
    Friend WithEvents txtOthers As System.Windows.Forms.TextBox
    Friend WithEvents dgTransfer As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents dgPAR As System.Windows.Forms.DataGridView
    Friend WithEvents dgICS As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents clmRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents clmDateAcq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPropertyNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCondition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARPropertyNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARLife As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSPropertyNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSLife As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
