<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMSG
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
        Me.btnStock = New System.Windows.Forms.Button()
        Me.btnRIS = New System.Windows.Forms.Button()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnStock
        '
        Me.btnStock.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStock.Location = New System.Drawing.Point(35, 34)
        Me.btnStock.Name = "btnStock"
        Me.btnStock.Size = New System.Drawing.Size(100, 70)
        Me.btnStock.TabIndex = 0
        Me.btnStock.Text = "New Stock/s"
        Me.btnStock.UseVisualStyleBackColor = True
        '
        'btnRIS
        '
        Me.btnRIS.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRIS.Location = New System.Drawing.Point(195, 34)
        Me.btnRIS.Name = "btnRIS"
        Me.btnRIS.Size = New System.Drawing.Size(100, 70)
        Me.btnRIS.TabIndex = 1
        Me.btnRIS.Text = "New RIS"
        Me.btnRIS.UseVisualStyleBackColor = True
        '
        'lblStock
        '
        Me.lblStock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStock.AutoSize = True
        Me.lblStock.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStock.Location = New System.Drawing.Point(12, 9)
        Me.lblStock.Name = "lblStock"
        Me.lblStock.Size = New System.Drawing.Size(0, 20)
        Me.lblStock.TabIndex = 45
        Me.lblStock.Visible = False
        '
        'frmMSG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 141)
        Me.Controls.Add(Me.lblStock)
        Me.Controls.Add(Me.btnRIS)
        Me.Controls.Add(Me.btnStock)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMSG"
        Me.Text = "New Record (Stock Card)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnStock As System.Windows.Forms.Button
    Friend WithEvents btnRIS As System.Windows.Forms.Button
    Friend WithEvents lblStock As Label
End Class
