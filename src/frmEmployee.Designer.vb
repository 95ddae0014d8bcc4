<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployee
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
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDesignation = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbOffice = New System.Windows.Forms.ComboBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.Text = "ID Number"
        Me.Label1.Name = "Label1"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(160, 20)
        Me.txtID.Size = New System.Drawing.Size(260, 23)
        Me.txtID.Name = "txtID"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 55)
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.Text = "Name"
        Me.Label2.Name = "Label2"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(160, 55)
        Me.txtName.Size = New System.Drawing.Size(260, 23)
        Me.txtName.Name = "txtName"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Size = New System.Drawing.Size(130, 23)
        Me.Label3.Text = "Designation"
        Me.Label3.Name = "Label3"
        '
        'txtDesignation
        '
        Me.txtDesignation.Location = New System.Drawing.Point(160, 90)
        Me.txtDesignation.Size = New System.Drawing.Size(260, 23)
        Me.txtDesignation.Name = "txtDesignation"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 125)
        Me.Label4.Size = New System.Drawing.Size(130, 23)
        Me.Label4.Text = "Office"
        Me.Label4.Name = "Label4"
        '
        'cbOffice
        '
        Me.cbOffice.Location = New System.Drawing.Point(160, 125)
        Me.cbOffice.Size = New System.Drawing.Size(260, 23)
        Me.cbOffice.Name = "cbOffice"
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(20, 165)
        Me.lblID.Size = New System.Drawing.Size(100, 23)
        Me.lblID.Visible = False
        Me.lblID.Name = "lblID"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(230, 165)
        Me.btnSave.Size = New System.Drawing.Size(90, 30)
        Me.btnSave.Text = "Save"
        Me.btnSave.Name = "btnSave"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(330, 165)
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Name = "btnCancel"
        '
        'frmEmployee
        '
        Me.ClientSize = New System.Drawing.Size(440, 210)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDesignation)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cbOffice)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmployee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDesignation As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbOffice As System.Windows.Forms.ComboBox
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
