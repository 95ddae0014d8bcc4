<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportOnLSDDP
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cbAccountable = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRLSDDP = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOffice = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DTdate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPolice = New System.Windows.Forms.TextBox()
        Me.checkboxNo = New System.Windows.Forms.CheckBox()
        Me.checkboxYes = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbPAR = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.checkboxDestroyed = New System.Windows.Forms.CheckBox()
        Me.checkboxDamaged = New System.Windows.Forms.CheckBox()
        Me.checkboxStolen = New System.Windows.Forms.CheckBox()
        Me.checkboxLost = New System.Windows.Forms.CheckBox()
        Me.DGProperty = New System.Windows.Forms.DataGridView()
        Me.clmRemove = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmCost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCircum = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.DTSubmitted = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbAccountable
        '
        Me.cbAccountable.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAccountable.Location = New System.Drawing.Point(259, 81)
        Me.cbAccountable.Name = "cbAccountable"
        Me.cbAccountable.Size = New System.Drawing.Size(400, 31)
        Me.cbAccountable.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Navy
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1317, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Report of Lost, Stolen, Damaged or Destoyed Property"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "RLSDDP No:"
        '
        'lblRLSDDP
        '
        Me.lblRLSDDP.AutoSize = True
        Me.lblRLSDDP.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRLSDDP.Location = New System.Drawing.Point(255, 55)
        Me.lblRLSDDP.Name = "lblRLSDDP"
        Me.lblRLSDDP.Size = New System.Drawing.Size(119, 23)
        Me.lblRLSDDP.TabIndex = 3
        Me.lblRLSDDP.Text = "RLSDDP No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(241, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Accountable Officer: ***"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(197, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Department/Office:"
        '
        'lblOffice
        '
        Me.lblOffice.AutoSize = True
        Me.lblOffice.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffice.Location = New System.Drawing.Point(255, 152)
        Me.lblOffice.Name = "lblOffice"
        Me.lblOffice.Size = New System.Drawing.Size(191, 23)
        Me.lblOffice.TabIndex = 6
        Me.lblOffice.Text = "Department/Office"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DTdate)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPolice)
        Me.GroupBox1.Controls.Add(Me.checkboxNo)
        Me.GroupBox1.Controls.Add(Me.checkboxYes)
        Me.GroupBox1.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(837, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 160)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Police Notified?"
        '
        'DTdate
        '
        Me.DTdate.CustomFormat = "yyyy-MM-dd"
        Me.DTdate.Enabled = False
        Me.DTdate.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTdate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTdate.Location = New System.Drawing.Point(156, 109)
        Me.DTdate.Margin = New System.Windows.Forms.Padding(4)
        Me.DTdate.Name = "DTdate"
        Me.DTdate.Size = New System.Drawing.Size(329, 38)
        Me.DTdate.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 23)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Date:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 23)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Police Station:"
        '
        'txtPolice
        '
        Me.txtPolice.Enabled = False
        Me.txtPolice.Location = New System.Drawing.Point(156, 64)
        Me.txtPolice.Name = "txtPolice"
        Me.txtPolice.Size = New System.Drawing.Size(330, 38)
        Me.txtPolice.TabIndex = 9
        '
        'checkboxNo
        '
        Me.checkboxNo.AutoSize = True
        Me.checkboxNo.Location = New System.Drawing.Point(77, 37)
        Me.checkboxNo.Name = "checkboxNo"
        Me.checkboxNo.Size = New System.Drawing.Size(59, 27)
        Me.checkboxNo.TabIndex = 8
        Me.checkboxNo.Text = "No"
        Me.checkboxNo.UseVisualStyleBackColor = True
        '
        'checkboxYes
        '
        Me.checkboxYes.AutoSize = True
        Me.checkboxYes.Location = New System.Drawing.Point(6, 37)
        Me.checkboxYes.Name = "checkboxYes"
        Me.checkboxYes.Size = New System.Drawing.Size(65, 27)
        Me.checkboxYes.TabIndex = 7
        Me.checkboxYes.Text = "Yes"
        Me.checkboxYes.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 23)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "PAR No: ***"
        '
        'cbPAR
        '
        Me.cbPAR.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPAR.FormattingEnabled = True
        Me.cbPAR.Location = New System.Drawing.Point(259, 118)
        Me.cbPAR.Name = "cbPAR"
        Me.cbPAR.Size = New System.Drawing.Size(400, 31)
        Me.cbPAR.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.checkboxDestroyed)
        Me.GroupBox2.Controls.Add(Me.checkboxDamaged)
        Me.GroupBox2.Controls.Add(Me.checkboxStolen)
        Me.GroupBox2.Controls.Add(Me.checkboxLost)
        Me.GroupBox2.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 225)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(606, 77)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Status of Property (Select only one)"
        '
        'checkboxDestroyed
        '
        Me.checkboxDestroyed.AutoSize = True
        Me.checkboxDestroyed.Location = New System.Drawing.Point(311, 37)
        Me.checkboxDestroyed.Name = "checkboxDestroyed"
        Me.checkboxDestroyed.Size = New System.Drawing.Size(129, 27)
        Me.checkboxDestroyed.TabIndex = 6
        Me.checkboxDestroyed.Text = "Destroyed"
        Me.checkboxDestroyed.UseVisualStyleBackColor = True
        '
        'checkboxDamaged
        '
        Me.checkboxDamaged.AutoSize = True
        Me.checkboxDamaged.Location = New System.Drawing.Point(181, 37)
        Me.checkboxDamaged.Name = "checkboxDamaged"
        Me.checkboxDamaged.Size = New System.Drawing.Size(124, 27)
        Me.checkboxDamaged.TabIndex = 5
        Me.checkboxDamaged.Text = "Damaged"
        Me.checkboxDamaged.UseVisualStyleBackColor = True
        '
        'checkboxStolen
        '
        Me.checkboxStolen.AutoSize = True
        Me.checkboxStolen.Location = New System.Drawing.Point(84, 37)
        Me.checkboxStolen.Name = "checkboxStolen"
        Me.checkboxStolen.Size = New System.Drawing.Size(91, 27)
        Me.checkboxStolen.TabIndex = 4
        Me.checkboxStolen.Text = "Stolen"
        Me.checkboxStolen.UseVisualStyleBackColor = True
        '
        'checkboxLost
        '
        Me.checkboxLost.AutoSize = True
        Me.checkboxLost.Location = New System.Drawing.Point(6, 37)
        Me.checkboxLost.Name = "checkboxLost"
        Me.checkboxLost.Size = New System.Drawing.Size(72, 27)
        Me.checkboxLost.TabIndex = 3
        Me.checkboxLost.Text = "Lost"
        Me.checkboxLost.UseVisualStyleBackColor = True
        '
        'DGProperty
        '
        Me.DGProperty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGProperty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGProperty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGProperty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmRemove, Me.clmPropertyNo, Me.clmDesc, Me.clmCost})
        Me.DGProperty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGProperty.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGProperty.Location = New System.Drawing.Point(12, 329)
        Me.DGProperty.MultiSelect = False
        Me.DGProperty.Name = "DGProperty"
        Me.DGProperty.RowTemplate.Height = 24
        Me.DGProperty.Size = New System.Drawing.Size(1317, 255)
        Me.DGProperty.TabIndex = 12
        '
        'clmRemove
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.clmRemove.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmRemove.HeaderText = ""
        Me.clmRemove.Name = "clmRemove"
        Me.clmRemove.Width = 27
        '
        'clmPropertyNo
        '
        Me.clmPropertyNo.HeaderText = "Property No."
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.clmPropertyNo.Width = 122
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 126
        '
        'clmCost
        '
        Me.clmCost.HeaderText = "Acquisition Cost"
        Me.clmCost.Name = "clmCost"
        Me.clmCost.Width = 179
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(639, 221)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(192, 23)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Circumstances: ***"
        '
        'txtCircum
        '
        Me.txtCircum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCircum.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCircum.Location = New System.Drawing.Point(837, 218)
        Me.txtCircum.Multiline = True
        Me.txtCircum.Name = "txtCircum"
        Me.txtCircum.Size = New System.Drawing.Size(492, 105)
        Me.txtCircum.TabIndex = 11
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.Save_48px
        Me.btnSave.Location = New System.Drawing.Point(1281, 590)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(48, 48)
        Me.btnSave.TabIndex = 13
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'DTSubmitted
        '
        Me.DTSubmitted.CustomFormat = "yyyy-MM-dd"
        Me.DTSubmitted.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTSubmitted.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTSubmitted.Location = New System.Drawing.Point(259, 179)
        Me.DTSubmitted.Margin = New System.Windows.Forms.Padding(4)
        Me.DTSubmitted.Name = "DTSubmitted"
        Me.DTSubmitted.Size = New System.Drawing.Size(399, 38)
        Me.DTSubmitted.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 23)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "Date Submitted: ***"
        '
        'frmReportOnLSDDP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1341, 650)
        Me.Controls.Add(Me.DTSubmitted)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtCircum)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DGProperty)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbPAR)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblOffice)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblRLSDDP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbAccountable)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportOnLSDDP"
        Me.Text = "Report of Lost, Stolen, Damaged or Destroyed Property"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DGProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblRLSDDP As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtPolice As TextBox
    Friend WithEvents checkboxNo As CheckBox
    Friend WithEvents checkboxYes As CheckBox
    Friend WithEvents DTdate As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents checkboxDestroyed As CheckBox
    Friend WithEvents checkboxDamaged As CheckBox
    Friend WithEvents checkboxStolen As CheckBox
    Friend WithEvents checkboxLost As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtCircum As TextBox
    Friend WithEvents clmRemove As DataGridViewButtonColumn
    Friend WithEvents clmPropertyNo As DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As DataGridViewComboBoxColumn
    Friend WithEvents clmCost As DataGridViewTextBoxColumn
    Friend WithEvents btnSave As Button
    Friend WithEvents Label3 As Label
    Public WithEvents lblOffice As Label
    Public WithEvents cbPAR As ComboBox
    Public WithEvents DTSubmitted As DateTimePicker
    Public WithEvents cbAccountable As ComboBox
    Public WithEvents DGProperty As DataGridView
End Class
