<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyTransfer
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
        Me.checkboxDonation = New System.Windows.Forms.CheckBox()
        Me.checkboxOthers = New System.Windows.Forms.CheckBox()
        Me.checkboxReass = New System.Windows.Forms.CheckBox()
        Me.checkboxReloc = New System.Windows.Forms.CheckBox()
        Me.dgICS = New System.Windows.Forms.DataGridView()
        Me.dgPAR = New System.Windows.Forms.DataGridView()
        Me.dgTransfer = New System.Windows.Forms.DataGridView()
        Me.clmPropertyNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dtDate = New System.Windows.Forms.DateTimePicker()
        Me.txtFromOfficer = New System.Windows.Forms.TextBox()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.txtICS = New System.Windows.Forms.TextBox()
        Me.txtOffice = New System.Windows.Forms.TextBox()
        Me.txtOthers = New System.Windows.Forms.TextBox()
        Me.txtPAR = New System.Windows.Forms.TextBox()
        Me.txtPTR = New System.Windows.Forms.TextBox()
        Me.txtReason = New System.Windows.Forms.TextBox()
        Me.txtToOfficer = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.checkboxDonation.Name = "checkboxDonation"
        Me.Controls.Add(Me.checkboxDonation)
        Me.checkboxOthers.Name = "checkboxOthers"
        Me.Controls.Add(Me.checkboxOthers)
        Me.checkboxReass.Name = "checkboxReass"
        Me.Controls.Add(Me.checkboxReass)
        Me.checkboxReloc.Name = "checkboxReloc"
        Me.Controls.Add(Me.checkboxReloc)
        Me.dgICS.Name = "dgICS"
        Me.Controls.Add(Me.dgICS)
        Me.dgPAR.Name = "dgPAR"
        Me.Controls.Add(Me.dgPAR)
        Me.dgTransfer.Name = "dgTransfer"
        Me.Controls.Add(Me.dgTransfer)
        Me.dgTransfer.Columns.Add(Me.clmPropertyNo)
        Me.clmPropertyNo.Name = "clmPropertyNo"
        Me.dgTransfer.Columns.Add(Me.clmDesc)
        Me.clmDesc.Name = "clmDesc"
        Me.dtDate.Name = "dtDate"
        Me.Controls.Add(Me.dtDate)
        Me.txtFromOfficer.Name = "txtFromOfficer"
        Me.Controls.Add(Me.txtFromOfficer)
        Me.txtFund.Name = "txtFund"
        Me.Controls.Add(Me.txtFund)
        Me.txtICS.Name = "txtICS"
        Me.Controls.Add(Me.txtICS)
        Me.txtOffice.Name = "txtOffice"
        Me.Controls.Add(Me.txtOffice)
        Me.txtOthers.Name = "txtOthers"
        Me.Controls.Add(Me.txtOthers)
        Me.txtPAR.Name = "txtPAR"
        Me.Controls.Add(Me.txtPAR)
        Me.txtPTR.Name = "txtPTR"
        Me.Controls.Add(Me.txtPTR)
        Me.txtReason.Name = "txtReason"
        Me.Controls.Add(Me.txtReason)
        Me.txtToOfficer.Name = "txtToOfficer"
        Me.Controls.Add(Me.txtToOfficer)
        '
        'frmPropertyTransfer
        '
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPropertyTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply Office Information System"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents checkboxDonation As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxOthers As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxReass As System.Windows.Forms.CheckBox
    Friend WithEvents checkboxReloc As System.Windows.Forms.CheckBox
    Friend WithEvents dgICS As System.Windows.Forms.DataGridView
    Friend WithEvents dgPAR As System.Windows.Forms.DataGridView
    Friend WithEvents dgTransfer As System.Windows.Forms.DataGridView
    Friend WithEvents clmPropertyNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFromOfficer As System.Windows.Forms.TextBox
    Friend WithEvents txtFund As System.Windows.Forms.TextBox
    Friend WithEvents txtICS As System.Windows.Forms.TextBox
    Friend WithEvents txtOffice As System.Windows.Forms.TextBox
    Friend WithEvents txtOthers As System.Windows.Forms.TextBox
    Friend WithEvents txtPAR As System.Windows.Forms.TextBox
    Friend WithEvents txtPTR As System.Windows.Forms.TextBox
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents txtToOfficer As System.Windows.Forms.TextBox
End Class
