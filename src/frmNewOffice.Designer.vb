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
        Me.lblNo = New System.Windows.Forms.Label()
        Me.txtDiv = New System.Windows.Forms.TextBox()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.lblNo.Name = "lblNo"
        Me.Controls.Add(Me.lblNo)
        Me.txtDiv.Name = "txtDiv"
        Me.Controls.Add(Me.txtDiv)
        Me.txtOffice.Name = "txtOffice"
        Me.Controls.Add(Me.txtOffice)
        '
        'frmNewOffice
        '
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNewOffice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply Office Information System"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents txtDiv As System.Windows.Forms.TextBox
    Friend WithEvents txtOffice As System.Windows.Forms.TextBox
End Class
