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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.lblPass = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.lblRetype = New System.Windows.Forms.Label()
        Me.txtRetype = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBRole = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Size = New System.Drawing.Size(130, 23)
        Me.Label1.Text = "User Name"
        Me.Label1.Name = "Label1"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(160, 20)
        Me.txtUsername.Size = New System.Drawing.Size(260, 23)
        Me.txtUsername.Name = "txtUsername"
        '
        'lblPass
        '
        Me.lblPass.Location = New System.Drawing.Point(20, 55)
        Me.lblPass.Size = New System.Drawing.Size(130, 23)
        Me.lblPass.Text = "Password"
        Me.lblPass.Name = "lblPass"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(160, 55)
        Me.txtPass.Size = New System.Drawing.Size(260, 23)
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Name = "txtPass"
        '
        'lblRetype
        '
        Me.lblRetype.Location = New System.Drawing.Point(20, 90)
        Me.lblRetype.Size = New System.Drawing.Size(130, 23)
        Me.lblRetype.Text = "Retype Password"
        Me.lblRetype.Name = "lblRetype"
        '
        'txtRetype
        '
        Me.txtRetype.Location = New System.Drawing.Point(160, 90)
        Me.txtRetype.Size = New System.Drawing.Size(260, 23)
        Me.txtRetype.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRetype.Name = "txtRetype"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 125)
        Me.Label2.Size = New System.Drawing.Size(130, 23)
        Me.Label2.Text = "Role"
        Me.Label2.Name = "Label2"
        '
        'CBRole
        '
        Me.CBRole.Location = New System.Drawing.Point(160, 125)
        Me.CBRole.Size = New System.Drawing.Size(260, 23)
        Me.CBRole.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBRole.Items.AddRange(New Object() {"Administrator", "Supervisor", "Supply Officer", "Client"})
        Me.CBRole.Name = "CBRole"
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
        'frmAddUsers
        '
        Me.ClientSize = New System.Drawing.Size(440, 210)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.lblPass)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.lblRetype)
        Me.Controls.Add(Me.txtRetype)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CBRole)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Account"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents lblPass As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents lblRetype As System.Windows.Forms.Label
    Friend WithEvents txtRetype As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBRole As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
