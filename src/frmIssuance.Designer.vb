<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssuance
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
        Me.DTReceived = New System.Windows.Forms.DateTimePicker()
        Me.cbIssuedBy = New System.Windows.Forms.ComboBox()
        Me.cbPO = New System.Windows.Forms.ComboBox()
        Me.cbReceived = New System.Windows.Forms.ComboBox()
        Me.dgRecord = New System.Windows.Forms.DataGridView()
        Me.clmStockNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgPAR = New System.Windows.Forms.DataGridView()
        Me.clmPARProNo = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPARPPE = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmPARDesc = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgICS = New System.Windows.Forms.DataGridView()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtFund = New System.Windows.Forms.TextBox()
        Me.txtOffice = New System.Windows.Forms.ComboBox()
        Me.txtPAR = New System.Windows.Forms.TextBox()
        Me.txtRIS = New System.Windows.Forms.TextBox()
        Me.txtRequested = New System.Windows.Forms.ComboBox()
        Me.txtSupplier = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.DTReceived.Name = "DTReceived"
        Me.Controls.Add(Me.DTReceived)
        Me.cbIssuedBy.Name = "cbIssuedBy"
        Me.Controls.Add(Me.cbIssuedBy)
        Me.cbPO.Name = "cbPO"
        Me.Controls.Add(Me.cbPO)
        Me.cbReceived.Name = "cbReceived"
        Me.Controls.Add(Me.cbReceived)
        Me.dgRecord.Name = "dgRecord"
        Me.Controls.Add(Me.dgRecord)
        Me.dgRecord.Columns.Add(Me.clmStockNo)
        Me.clmStockNo.Name = "clmStockNo"
        Me.dgRecord.Columns.Add(Me.clmDesc)
        Me.clmDesc.Name = "clmDesc"
        Me.dgPAR.Name = "dgPAR"
        Me.Controls.Add(Me.dgPAR)
        Me.dgPAR.Columns.Add(Me.clmPARProNo)
        Me.clmPARProNo.Name = "clmPARProNo"
        Me.dgPAR.Columns.Add(Me.clmPARPPE)
        Me.clmPARPPE.Name = "clmPARPPE"
        Me.dgPAR.Columns.Add(Me.clmPARDesc)
        Me.clmPARDesc.Name = "clmPARDesc"
        Me.dgICS.Name = "dgICS"
        Me.Controls.Add(Me.dgICS)
        Me.lblTitle.Name = "lblTitle"
        Me.Controls.Add(Me.lblTitle)
        Me.txtFund.Name = "txtFund"
        Me.Controls.Add(Me.txtFund)
        Me.txtOffice.Name = "txtOffice"
        Me.Controls.Add(Me.txtOffice)
        Me.txtPAR.Name = "txtPAR"
        Me.Controls.Add(Me.txtPAR)
        Me.txtRIS.Name = "txtRIS"
        Me.Controls.Add(Me.txtRIS)
        Me.txtRequested.Name = "txtRequested"
        Me.Controls.Add(Me.txtRequested)
        Me.txtSupplier.Name = "txtSupplier"
        Me.Controls.Add(Me.txtSupplier)
        '
        'frmIssuance
        '
        Me.ClientSize = New System.Drawing.Size(520, 200)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmIssuance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Supply Office Information System"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DTReceived As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbIssuedBy As System.Windows.Forms.ComboBox
    Friend WithEvents cbPO As System.Windows.Forms.ComboBox
    Friend WithEvents cbReceived As System.Windows.Forms.ComboBox
    Friend WithEvents dgRecord As System.Windows.Forms.DataGridView
    Friend WithEvents clmStockNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgPAR As System.Windows.Forms.DataGridView
    Friend WithEvents clmPARProNo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPARPPE As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmPARDesc As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgICS As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtFund As System.Windows.Forms.TextBox
    Friend WithEvents txtOffice As System.Windows.Forms.ComboBox
    Friend WithEvents txtPAR As System.Windows.Forms.TextBox
    Friend WithEvents txtRIS As System.Windows.Forms.TextBox
    Friend WithEvents txtRequested As System.Windows.Forms.ComboBox
    Friend WithEvents txtSupplier As System.Windows.Forms.TextBox
End Class
