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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTIN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CBVAT = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtContact = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNumber = New System.Windows.Forms.TextBox()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.Text = "Name"
        Me.Label1.Name = "Label1"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(160, 20)
        Me.txtName.Size = New System.Drawing.Size(260, 23)
        Me.txtName.Name = "txtName"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.Text = "Address"
        Me.Label2.Name = "Label2"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(160, 55)
        Me.txtAddress.Size = New System.Drawing.Size(260, 23)
        Me.txtAddress.Name = "txtAddress"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Size = New System.Drawing.Size(130, 23)
        Me.Label3.Text = "TIN"
        Me.Label3.Name = "Label3"
        '
        'txtTIN
        '
        Me.txtTIN.Location = New System.Drawing.Point(160, 90)
        Me.txtTIN.Size = New System.Drawing.Size(260, 23)
        Me.txtTIN.Name = "txtTIN"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 125)
        Me.Label4.Size = New System.Drawing.Size(130, 23)
        Me.Label4.Text = "VAT Type"
        Me.Label4.Name = "Label4"
        '
        'CBVAT
        '
        Me.CBVAT.Location = New System.Drawing.Point(160, 125)
        Me.CBVAT.Size = New System.Drawing.Size(260, 23)
        Me.CBVAT.Items.AddRange(New Object() {"1", "0"})
        Me.CBVAT.Name = "CBVAT"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 160)
        Me.Label5.Size = New System.Drawing.Size(130, 23)
        Me.Label5.Text = "Contact Person"
        Me.Label5.Name = "Label5"
        '
        'TxtContact
        '
        Me.TxtContact.Location = New System.Drawing.Point(160, 160)
        Me.TxtContact.Size = New System.Drawing.Size(260, 23)
        Me.TxtContact.Name = "TxtContact"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 195)
        Me.Label6.Size = New System.Drawing.Size(130, 23)
        Me.Label6.Text = "Contact Number"
        Me.Label6.Name = "Label6"
        '
        'TxtNumber
        '
        Me.TxtNumber.Location = New System.Drawing.Point(160, 195)
        Me.TxtNumber.Size = New System.Drawing.Size(260, 23)
        Me.TxtNumber.Name = "TxtNumber"
        '
        'lblNo
        '
        Me.lblNo.Location = New System.Drawing.Point(20, 235)
        Me.lblNo.Size = New System.Drawing.Size(100, 23)
        Me.lblNo.Visible = False
        Me.lblNo.Name = "lblNo"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(230, 235)
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.Text = "Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(330, 235)
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmNewSupplier
        '
        Me.ClientSize = New System.Drawing.Size(440, 280)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtTIN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CBVAT)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtContact)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtNumber)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewSupplier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supplier Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTIN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CBVAT As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtContact As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
