<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssuance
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbPO = New System.Windows.Forms.ComboBox()
        Me.txtSupplier = New System.Windows.Forms.TextBox()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.txtRequested = New System.Windows.Forms.ComboBox()
        Me.txtOffice = New System.Windows.Forms.ComboBox()
        Me.txtRIS = New System.Windows.Forms.TextBox()
        Me.cbReceived = New System.Windows.Forms.ComboBox()
        Me.cbIssuedBy = New System.Windows.Forms.ComboBox()
        Me.DTReceived = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgRecord = New System.Windows.Forms.DataGridView()
        Me.clmRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmStockNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmQuantity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgICS = New System.Windows.Forms.DataGridView()
        Me.clmICSRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmICSQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSPPE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSProNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmICSLife = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgPAR = New System.Windows.Forms.DataGridView()
        Me.clmPARRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmPARQTY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARPPE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPARDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPARProNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPARUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmPARTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPAR = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgICS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgPAR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Navy
        Me.lblTitle.Font = New System.Drawing.Font("Century Gothic", 13.8!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(10, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(970, 33)
        Me.lblTitle.Text = "Supply and Property Issuance"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "P.O. No.:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Supplier:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(650, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Fund Cluster:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Requested By:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Office:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(650, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "RIS No.:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Received By:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(330, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Issued By:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(650, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Date:"
        '
        'cbPO
        '
        Me.cbPO.Location = New System.Drawing.Point(110, 45)
        Me.cbPO.Name = "cbPO"
        Me.cbPO.Size = New System.Drawing.Size(210, 27)
        Me.cbPO.TabIndex = 0
        '
        'txtSupplier
        '
        Me.txtSupplier.Location = New System.Drawing.Point(420, 45)
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.Size = New System.Drawing.Size(210, 27)
        Me.txtSupplier.TabIndex = 1
        Me.txtSupplier.ReadOnly = True
        '
        'txtFund
        '
        Me.txtFund.Location = New System.Drawing.Point(740, 45)
        Me.txtFund.Name = "txtFund"
        Me.txtFund.Size = New System.Drawing.Size(210, 27)
        Me.txtFund.TabIndex = 2
        Me.txtFund.ReadOnly = True
        '
        'txtRequested
        '
        Me.txtRequested.Location = New System.Drawing.Point(110, 80)
        Me.txtRequested.Name = "txtRequested"
        Me.txtRequested.Size = New System.Drawing.Size(210, 27)
        Me.txtRequested.TabIndex = 3
        '
        'txtOffice
        '
        Me.txtOffice.Location = New System.Drawing.Point(420, 80)
        Me.txtOffice.Name = "txtOffice"
        Me.txtOffice.Size = New System.Drawing.Size(210, 27)
        Me.txtOffice.TabIndex = 4
        '
        'txtRIS
        '
        Me.txtRIS.Location = New System.Drawing.Point(740, 80)
        Me.txtRIS.Name = "txtRIS"
        Me.txtRIS.Size = New System.Drawing.Size(210, 27)
        Me.txtRIS.TabIndex = 5
        Me.txtRIS.ReadOnly = True
        '
        'cbReceived
        '
        Me.cbReceived.Location = New System.Drawing.Point(110, 115)
        Me.cbReceived.Name = "cbReceived"
        Me.cbReceived.Size = New System.Drawing.Size(210, 27)
        Me.cbReceived.TabIndex = 6
        '
        'cbIssuedBy
        '
        Me.cbIssuedBy.Location = New System.Drawing.Point(420, 115)
        Me.cbIssuedBy.Name = "cbIssuedBy"
        Me.cbIssuedBy.Size = New System.Drawing.Size(210, 27)
        Me.cbIssuedBy.TabIndex = 7
        '
        'DTReceived
        '
        Me.DTReceived.Location = New System.Drawing.Point(740, 115)
        Me.DTReceived.Name = "DTReceived"
        Me.DTReceived.Size = New System.Drawing.Size(210, 27)
        Me.DTReceived.TabIndex = 8
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(10, 150)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(970, 320)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgRecord)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Text = "RIS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgICS)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Text = "ICS"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgPAR)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtPAR)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Text = "PAR"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "PAR No.:"
        '
        'txtPAR
        '
        Me.txtPAR.Location = New System.Drawing.Point(100, 9)
        Me.txtPAR.Name = "txtPAR"
        Me.txtPAR.ReadOnly = True
        Me.txtPAR.Size = New System.Drawing.Size(210, 27)
        '
        'dgRecord
        '
        Me.dgRecord.AllowUserToAddRows = False
        Me.dgRecord.AllowUserToDeleteRows = False
        Me.dgRecord.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRecord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRecord.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmRemove, Me.clmStockNo, Me.clmUnit, Me.clmDesc, Me.clmQuantity, Me.clmQTY, Me.clmRemarks})
        Me.dgRecord.Location = New System.Drawing.Point(6, 8)
        Me.dgRecord.Name = "dgRecord"
        Me.dgRecord.Size = New System.Drawing.Size(950, 272)
        '
        'clmRemove
        '
        Me.clmRemove.HeaderText = ""
        Me.clmRemove.Name = "clmRemove"
        Me.clmRemove.Width = 70
        Me.clmRemove.Text = "Remove"
        Me.clmRemove.UseColumnTextForButtonValue = True
        '
        'clmStockNo
        '
        Me.clmStockNo.HeaderText = "Stock No."
        Me.clmStockNo.Name = "clmStockNo"
        Me.clmStockNo.Width = 110
        Me.clmStockNo.ReadOnly = True
        Me.clmStockNo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        '
        'clmUnit
        '
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.Width = 70
        Me.clmUnit.ReadOnly = True
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 300
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        '
        'clmQuantity
        '
        Me.clmQuantity.HeaderText = "Balance QTY"
        Me.clmQuantity.Name = "clmQuantity"
        Me.clmQuantity.Width = 100
        Me.clmQuantity.ReadOnly = True
        '
        'clmQTY
        '
        Me.clmQTY.HeaderText = "QTY"
        Me.clmQTY.Name = "clmQTY"
        Me.clmQTY.Width = 70
        '
        'clmRemarks
        '
        Me.clmRemarks.HeaderText = "Remarks"
        Me.clmRemarks.Name = "clmRemarks"
        Me.clmRemarks.Width = 200
        '
        'dgICS
        '
        Me.dgICS.AllowUserToAddRows = False
        Me.dgICS.AllowUserToDeleteRows = False
        Me.dgICS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgICS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgICS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmICSRemove, Me.clmICSQTY, Me.clmICSUnit, Me.clmICSPPE, Me.clmICSDesc, Me.clmICSProNo, Me.clmICSUnitCost, Me.clmICSTotal, Me.clmICSLife})
        Me.dgICS.Location = New System.Drawing.Point(6, 8)
        Me.dgICS.Name = "dgICS"
        Me.dgICS.Size = New System.Drawing.Size(950, 272)
        '
        'clmICSRemove
        '
        Me.clmICSRemove.HeaderText = ""
        Me.clmICSRemove.Name = "clmICSRemove"
        Me.clmICSRemove.Width = 70
        Me.clmICSRemove.Text = "Remove"
        Me.clmICSRemove.UseColumnTextForButtonValue = True
        '
        'clmICSQTY
        '
        Me.clmICSQTY.HeaderText = "QTY"
        Me.clmICSQTY.Name = "clmICSQTY"
        Me.clmICSQTY.Width = 50
        Me.clmICSQTY.ReadOnly = True
        '
        'clmICSUnit
        '
        Me.clmICSUnit.HeaderText = "Unit of Measure"
        Me.clmICSUnit.Name = "clmICSUnit"
        Me.clmICSUnit.Width = 80
        Me.clmICSUnit.ReadOnly = True
        '
        'clmICSPPE
        '
        Me.clmICSPPE.HeaderText = "Property"
        Me.clmICSPPE.Name = "clmICSPPE"
        Me.clmICSPPE.Width = 140
        Me.clmICSPPE.ReadOnly = True
        '
        'clmICSDesc
        '
        Me.clmICSDesc.HeaderText = "Description"
        Me.clmICSDesc.Name = "clmICSDesc"
        Me.clmICSDesc.Width = 230
        Me.clmICSDesc.ReadOnly = True
        '
        'clmICSProNo
        '
        Me.clmICSProNo.HeaderText = "Property Number"
        Me.clmICSProNo.Name = "clmICSProNo"
        Me.clmICSProNo.Width = 140
        Me.clmICSProNo.ReadOnly = True
        '
        'clmICSUnitCost
        '
        Me.clmICSUnitCost.HeaderText = "Unit Cost"
        Me.clmICSUnitCost.Name = "clmICSUnitCost"
        Me.clmICSUnitCost.Width = 90
        Me.clmICSUnitCost.ReadOnly = True
        '
        'clmICSTotal
        '
        Me.clmICSTotal.HeaderText = "Total Cost"
        Me.clmICSTotal.Name = "clmICSTotal"
        Me.clmICSTotal.Width = 90
        Me.clmICSTotal.ReadOnly = True
        '
        'clmICSLife
        '
        Me.clmICSLife.HeaderText = "Estimated Useful Life"
        Me.clmICSLife.Name = "clmICSLife"
        Me.clmICSLife.Width = 130
        '
        'dgPAR
        '
        Me.dgPAR.AllowUserToAddRows = False
        Me.dgPAR.AllowUserToDeleteRows = False
        Me.dgPAR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgPAR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPAR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmPARRemove, Me.clmPARQTY, Me.clmPARUnit, Me.clmPARPPE, Me.clmPARDesc, Me.clmPARProNo, Me.clmPARUnitCost, Me.clmPARTotal})
        Me.dgPAR.Location = New System.Drawing.Point(6, 45)
        Me.dgPAR.Name = "dgPAR"
        Me.dgPAR.Size = New System.Drawing.Size(950, 235)
        '
        'clmPARRemove
        '
        Me.clmPARRemove.HeaderText = ""
        Me.clmPARRemove.Name = "clmPARRemove"
        Me.clmPARRemove.Width = 70
        Me.clmPARRemove.Text = "Remove"
        Me.clmPARRemove.UseColumnTextForButtonValue = True
        '
        'clmPARQTY
        '
        Me.clmPARQTY.HeaderText = "QTY"
        Me.clmPARQTY.Name = "clmPARQTY"
        Me.clmPARQTY.Width = 50
        Me.clmPARQTY.ReadOnly = True
        '
        'clmPARUnit
        '
        Me.clmPARUnit.HeaderText = "Unit of Measure"
        Me.clmPARUnit.Name = "clmPARUnit"
        Me.clmPARUnit.Width = 80
        Me.clmPARUnit.ReadOnly = True
        '
        'clmPARPPE
        '
        Me.clmPARPPE.HeaderText = "Property"
        Me.clmPARPPE.Name = "clmPARPPE"
        Me.clmPARPPE.Width = 140
        Me.clmPARPPE.ReadOnly = True
        Me.clmPARPPE.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        '
        'clmPARDesc
        '
        Me.clmPARDesc.HeaderText = "Description"
        Me.clmPARDesc.Name = "clmPARDesc"
        Me.clmPARDesc.Width = 230
        Me.clmPARDesc.ReadOnly = True
        Me.clmPARDesc.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        '
        'clmPARProNo
        '
        Me.clmPARProNo.HeaderText = "Property Number"
        Me.clmPARProNo.Name = "clmPARProNo"
        Me.clmPARProNo.Width = 140
        Me.clmPARProNo.ReadOnly = True
        Me.clmPARProNo.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        '
        'clmPARUnitCost
        '
        Me.clmPARUnitCost.HeaderText = "Unit Cost"
        Me.clmPARUnitCost.Name = "clmPARUnitCost"
        Me.clmPARUnitCost.Width = 90
        Me.clmPARUnitCost.ReadOnly = True
        '
        'clmPARTotal
        '
        Me.clmPARTotal.HeaderText = "Total Cost"
        Me.clmPARTotal.Name = "clmPARTotal"
        Me.clmPARTotal.Width = 90
        Me.clmPARTotal.ReadOnly = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(760, 478)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 40)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(870, 478)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 40)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmIssuance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 525)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cbPO)
        Me.Controls.Add(Me.txtSupplier)
        Me.Controls.Add(Me.txtFund)
        Me.Controls.Add(Me.txtRequested)
        Me.Controls.Add(Me.txtOffice)
        Me.Controls.Add(Me.txtRIS)
        Me.Controls.Add(Me.cbReceived)
        Me.Controls.Add(Me.cbIssuedBy)
        Me.Controls.Add(Me.DTReceived)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmIssuance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply and Property Issuance"
        CType(Me.dgRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgICS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgPAR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbPO As System.Windows.Forms.ComboBox
    Friend WithEvents txtSupplier As System.Windows.Forms.TextBox
    Friend WithEvents txtFund As System.Windows.Forms.TextBox
    Friend WithEvents txtRequested As System.Windows.Forms.ComboBox
    Friend WithEvents txtOffice As System.Windows.Forms.ComboBox
    Friend WithEvents txtRIS As System.Windows.Forms.TextBox
    Friend WithEvents cbReceived As System.Windows.Forms.ComboBox
    Friend WithEvents cbIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents DTReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dgRecord As System.Windows.Forms.DataGridView
    Friend WithEvents clmRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents clmStockNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmQuantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmRemarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgICS As System.Windows.Forms.DataGridView
    Friend WithEvents clmICSRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents clmICSQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSPPE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSProNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmICSLife As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgPAR As System.Windows.Forms.DataGridView
    Friend WithEvents clmPARRemove As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents clmPARQTY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARPPE As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPARDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPARProNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPARUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPARTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPAR As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
