<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
    Me.DGUsers = New System.Windows.Forms.DataGridView()
    Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.clmCreatedAt = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.clmPassword = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.clmRole = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.btnNew = New System.Windows.Forms.Button()
    Me.btnDelete = New System.Windows.Forms.Button()
    Me.btnEdit = New System.Windows.Forms.Button()
    Me.btnClose = New System.Windows.Forms.Button()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    CType(Me.DGUsers, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DGUsers
    '
    Me.DGUsers.AllowUserToAddRows = False
    Me.DGUsers.AllowUserToDeleteRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.DGUsers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DGUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.DGUsers.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.DGUsers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.DGUsers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGUsers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmName, Me.clmCreatedAt, Me.clmPassword, Me.clmRole})
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.DGUsers.DefaultCellStyle = DataGridViewCellStyle3
    Me.DGUsers.Location = New System.Drawing.Point(16, 15)
    Me.DGUsers.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.DGUsers.Name = "DGUsers"
    Me.DGUsers.RowTemplate.Height = 30
    Me.DGUsers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGUsers.ReadOnly = True
    Me.DGUsers.Size = New System.Drawing.Size(880, 348)
    Me.DGUsers.TabIndex = 60
    '
    'clmName
    '
    Me.clmName.DataPropertyName = "user_name"
    Me.clmName.HeaderText = "Users Name"
    Me.clmName.Name = "clmName"
    Me.clmName.ReadOnly = True
    '
    'clmCreatedAt
    '
    Me.clmCreatedAt.DataPropertyName = "user_created_at"
    Me.clmCreatedAt.HeaderText = "Date Created"
    Me.clmCreatedAt.Name = "clmCreatedAt"
    Me.clmCreatedAt.ReadOnly = True
    '
    'clmPassword
    '
    Me.clmPassword.DataPropertyName = "user_password"
    Me.clmPassword.HeaderText = "Password"
    Me.clmPassword.Name = "clmPassword"
    Me.clmPassword.ReadOnly = True
    '
    'clmRole
    '
    Me.clmRole.DataPropertyName = "user_role"
    Me.clmRole.HeaderText = "Role"
    Me.clmRole.Name = "clmRole"
    Me.clmRole.ReadOnly = True
    '
    'btnNew
    '
    Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnNew.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnNew.FlatAppearance.BorderSize = 0
    Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnNew.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnNew.Image = My.Resources.Resources.Add_New_48px
    Me.btnNew.Location = New System.Drawing.Point(616, 370)
    Me.btnNew.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(64, 59)
    Me.btnNew.TabIndex = 64
    Me.btnNew.UseVisualStyleBackColor = True
    '
    'btnDelete
    '
    Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnDelete.FlatAppearance.BorderSize = 0
    Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnDelete.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnDelete.Image = My.Resources.Resources.Trash_48px
    Me.btnDelete.Location = New System.Drawing.Point(760, 370)
    Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(64, 59)
    Me.btnDelete.TabIndex = 63
    Me.btnDelete.UseVisualStyleBackColor = True
    '
    'btnEdit
    '
    Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnEdit.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnEdit.FlatAppearance.BorderSize = 0
    Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnEdit.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnEdit.Image = My.Resources.Resources.Edit_File_48px
    Me.btnEdit.Location = New System.Drawing.Point(688, 370)
    Me.btnEdit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.btnEdit.Name = "btnEdit"
    Me.btnEdit.Size = New System.Drawing.Size(64, 59)
    Me.btnEdit.TabIndex = 62
    Me.btnEdit.UseVisualStyleBackColor = True
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.FlatAppearance.BorderSize = 0
    Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btnClose.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
    Me.btnClose.Location = New System.Drawing.Point(832, 370)
    Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.Size = New System.Drawing.Size(64, 59)
    Me.btnClose.TabIndex = 61
    Me.btnClose.UseVisualStyleBackColor = True
    '
    'frmUsers
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(912, 444)
    Me.Controls.Add(Me.btnNew)
    Me.Controls.Add(Me.btnDelete)
    Me.Controls.Add(Me.btnEdit)
    Me.Controls.Add(Me.btnClose)
    Me.Controls.Add(Me.DGUsers)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmUsers"
    Me.Text = "User Accounts"
    CType(Me.DGUsers, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnNew As Button
  Friend WithEvents btnDelete As Button
  Friend WithEvents btnEdit As Button
  Friend WithEvents btnClose As Button
  Friend WithEvents DGUsers As DataGridView
  Friend WithEvents clmName As DataGridViewTextBoxColumn
  Friend WithEvents clmCreatedAt As DataGridViewTextBoxColumn
  Friend WithEvents clmPassword As DataGridViewTextBoxColumn
  Friend WithEvents clmRole As DataGridViewTextBoxColumn
  Friend WithEvents ToolTip1 As ToolTip
End Class
