<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewPropertyDetail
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
        Me.BTNDelivery = New System.Windows.Forms.Button()
        Me.BTNRelease = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BTNDelivery
        '
        Me.BTNDelivery.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNDelivery.Location = New System.Drawing.Point(12, 12)
        Me.BTNDelivery.Name = "BTNDelivery"
        Me.BTNDelivery.Size = New System.Drawing.Size(115, 72)
        Me.BTNDelivery.TabIndex = 0
        Me.BTNDelivery.Text = "New Property Card"
        Me.BTNDelivery.UseVisualStyleBackColor = True
        '
        'BTNRelease
        '
        Me.BTNRelease.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNRelease.Location = New System.Drawing.Point(159, 12)
        Me.BTNRelease.Name = "BTNRelease"
        Me.BTNRelease.Size = New System.Drawing.Size(115, 72)
        Me.BTNRelease.TabIndex = 1
        Me.BTNRelease.Text = "Release/ Issue PPE"
        Me.BTNRelease.UseVisualStyleBackColor = True
        '
        'frmNewPropertyDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(286, 96)
        Me.Controls.Add(Me.BTNRelease)
        Me.Controls.Add(Me.BTNDelivery)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewPropertyDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BTNDelivery As Button
    Friend WithEvents BTNRelease As Button
End Class
