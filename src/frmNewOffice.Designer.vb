<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewOffice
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDiv = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.Text = "Division / Department"
        Me.Label1.Name = "Label1"
        '
        'txtDiv
        '
        Me.txtDiv.Location = New System.Drawing.Point(160, 20)
        Me.txtDiv.Size = New System.Drawing.Size(260, 23)
        Me.txtDiv.Name = "txtDiv"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.Text = "Office"
        Me.Label2.Name = "Label2"
        '
        'txtOffice
        '
        Me.txtOffice.Location = New System.Drawing.Point(160, 55)
        Me.txtOffice.Size = New System.Drawing.Size(260, 23)
        Me.txtOffice.Name = "txtOffice"
        '
        'lblNo
        '
        Me.lblNo.Location = New System.Drawing.Point(20, 95)
        Me.lblNo.Size = New System.Drawing.Size(100, 23)
        Me.lblNo.Visible = False
        Me.lblNo.Name = "lblNo"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(230, 95)
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.Text = "Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(330, 95)
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmNewOffice
        '
        Me.ClientSize = New System.Drawing.Size(440, 140)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDiv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtOffice)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewOffice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Office"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDiv As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtOffice As System.Windows.Forms.TextBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
