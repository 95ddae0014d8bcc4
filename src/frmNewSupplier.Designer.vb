<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewSupplier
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
        Me.CBVAT = New System.Windows.Forms.ComboBox()
        Me.TxtContact = New System.Windows.Forms.TextBox()
        Me.TxtNumber = New System.Windows.Forms.TextBox()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.CBVAT.Name = "CBVAT"
        Me.Controls.Add(Me.CBVAT)
        Me.TxtContact.Name = "TxtContact"
        Me.Controls.Add(Me.TxtContact)
        Me.TxtNumber.Name = "TxtNumber"
        Me.Controls.Add(Me.TxtNumber)
        Me.lblNo.Name = "lblNo"
        Me.Controls.Add(Me.lblNo)
        Me.txtAddress.Name = "txtAddress"
        Me.Controls.Add(Me.txtAddress)
        Me.txtName.Name = "txtName"
        Me.Controls.Add(Me.txtName)
        Me.txtTIN.Name = "txtTIN"
        Me.Controls.Add(Me.txtTIN)
        '
        'frmNewSupplier
        '
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNewSupplier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply Office Information System"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CBVAT As System.Windows.Forms.ComboBox
    Friend WithEvents TxtContact As System.Windows.Forms.TextBox
    Friend WithEvents TxtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtTIN As System.Windows.Forms.TextBox
End Class
