<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddUsers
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
        Me.CBRole = New System.Windows.Forms.ComboBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.lblRetype = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.txtRetype = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.CBRole.Name = "CBRole"
        Me.Controls.Add(Me.CBRole)
        Me.lblPass.Name = "lblPass"
        Me.Controls.Add(Me.lblPass)
        Me.lblRetype.Name = "lblRetype"
        Me.Controls.Add(Me.lblRetype)
        Me.txtPass.Name = "txtPass"
        Me.Controls.Add(Me.txtPass)
        Me.txtRetype.Name = "txtRetype"
        Me.Controls.Add(Me.txtRetype)
        Me.txtUsername.Name = "txtUsername"
        Me.Controls.Add(Me.txtUsername)
        '
        'frmAddUsers
        '
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAddUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply Office Information System"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CBRole As System.Windows.Forms.ComboBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents lblRetype As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents txtRetype As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
End Class
