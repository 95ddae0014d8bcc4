<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ftFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliesAndPPEInventoryListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSupplyAndPropertyDeliveryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplyAndPropertyIssuanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyAccountabilityTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnserviceablePropertyAndDisposalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RLSSDPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WasteDisposalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcknowledgementReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyAndEquipmentDetailsSoonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportStockRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ftView = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockCardToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyCardToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryOfPOIARToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryOfRISToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryOfAccountabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryOfPARToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyAcknowledgementReceiptToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryOfAcknowledmentReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryCustodianSlipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PropertyTransferReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ftSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfficeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SuppliesPropertyTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ServerConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ftHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.stpStatus = New System.Windows.Forms.StatusStrip()
        Me.TSRole = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUsername = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCurrentDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssNetStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssCampus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MetroSetTabPage1 = New MetroSet_UI.Child.MetroSetTabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.stpStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ftFile, Me.ftView, Me.ftSetting, Me.ftHelp, Me.LoginToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(156, 655)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ftFile
        '
        Me.ftFile.AutoToolTip = True
        Me.ftFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SuppliesAndPPEInventoryListToolStripMenuItem, Me.NewSupplyAndPropertyDeliveryToolStripMenuItem, Me.SupplyAndPropertyIssuanceToolStripMenuItem, Me.PropertyAccountabilityTransferToolStripMenuItem, Me.UnserviceablePropertyAndDisposalToolStripMenuItem, Me.AcknowledgementReceiptToolStripMenuItem, Me.PropertyAndEquipmentDetailsSoonToolStripMenuItem, Me.AddPropertyToolStripMenuItem, Me.ImportStockRecordToolStripMenuItem})
        Me.ftFile.Image = My.Resources.Resources.File_48px
        Me.ftFile.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ftFile.Name = "ftFile"
        Me.ftFile.Size = New System.Drawing.Size(143, 52)
        Me.ftFile.ToolTipText = "File"
        '
        'SuppliesAndPPEInventoryListToolStripMenuItem
        '
        Me.SuppliesAndPPEInventoryListToolStripMenuItem.Name = "SuppliesAndPPEInventoryListToolStripMenuItem"
        Me.SuppliesAndPPEInventoryListToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.SuppliesAndPPEInventoryListToolStripMenuItem.Text = "All Supplies and PPE Inventory List"
        '
        'NewSupplyAndPropertyDeliveryToolStripMenuItem
        '
        Me.NewSupplyAndPropertyDeliveryToolStripMenuItem.Name = "NewSupplyAndPropertyDeliveryToolStripMenuItem"
        Me.NewSupplyAndPropertyDeliveryToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.NewSupplyAndPropertyDeliveryToolStripMenuItem.Text = "New Supply and Property Delivery"
        '
        'SupplyAndPropertyIssuanceToolStripMenuItem
        '
        Me.SupplyAndPropertyIssuanceToolStripMenuItem.Name = "SupplyAndPropertyIssuanceToolStripMenuItem"
        Me.SupplyAndPropertyIssuanceToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.SupplyAndPropertyIssuanceToolStripMenuItem.Text = "Supply and Property Issuance"
        '
        'PropertyAccountabilityTransferToolStripMenuItem
        '
        Me.PropertyAccountabilityTransferToolStripMenuItem.Name = "PropertyAccountabilityTransferToolStripMenuItem"
        Me.PropertyAccountabilityTransferToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.PropertyAccountabilityTransferToolStripMenuItem.Text = "Property Accountability Transfer"
        '
        'UnserviceablePropertyAndDisposalToolStripMenuItem
        '
        Me.UnserviceablePropertyAndDisposalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RLSSDPToolStripMenuItem, Me.WasteDisposalToolStripMenuItem})
        Me.UnserviceablePropertyAndDisposalToolStripMenuItem.Name = "UnserviceablePropertyAndDisposalToolStripMenuItem"
        Me.UnserviceablePropertyAndDisposalToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.UnserviceablePropertyAndDisposalToolStripMenuItem.Text = "Unserviceable Property and Disposal"
        '
        'RLSSDPToolStripMenuItem
        '
        Me.RLSSDPToolStripMenuItem.Name = "RLSSDPToolStripMenuItem"
        Me.RLSSDPToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.RLSSDPToolStripMenuItem.Text = "RLSSDP"
        '
        'WasteDisposalToolStripMenuItem
        '
        Me.WasteDisposalToolStripMenuItem.Name = "WasteDisposalToolStripMenuItem"
        Me.WasteDisposalToolStripMenuItem.Size = New System.Drawing.Size(193, 26)
        Me.WasteDisposalToolStripMenuItem.Text = "Waste Disposal"
        '
        'AcknowledgementReceiptToolStripMenuItem
        '
        Me.AcknowledgementReceiptToolStripMenuItem.Name = "AcknowledgementReceiptToolStripMenuItem"
        Me.AcknowledgementReceiptToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.AcknowledgementReceiptToolStripMenuItem.Text = "Acknowledgement Receipt"
        '
        'PropertyAndEquipmentDetailsSoonToolStripMenuItem
        '
        Me.PropertyAndEquipmentDetailsSoonToolStripMenuItem.Name = "PropertyAndEquipmentDetailsSoonToolStripMenuItem"
        Me.PropertyAndEquipmentDetailsSoonToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.PropertyAndEquipmentDetailsSoonToolStripMenuItem.Text = "Property and Equipment Details (Soon!)"
        '
        'AddPropertyToolStripMenuItem
        '
        Me.AddPropertyToolStripMenuItem.Name = "AddPropertyToolStripMenuItem"
        Me.AddPropertyToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.AddPropertyToolStripMenuItem.Text = "Import Inital Property"
        '
        'ImportStockRecordToolStripMenuItem
        '
        Me.ImportStockRecordToolStripMenuItem.Name = "ImportStockRecordToolStripMenuItem"
        Me.ImportStockRecordToolStripMenuItem.Size = New System.Drawing.Size(355, 26)
        Me.ImportStockRecordToolStripMenuItem.Text = "Import Initial Stock"
        '
        'ftView
        '
        Me.ftView.AutoToolTip = True
        Me.ftView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockCardToolStripMenuItem1, Me.PropertyCardToolStripMenuItem1, Me.SummaryOfPOIARToolStripMenuItem, Me.SummaryOfRISToolStripMenuItem, Me.SummaryOfAccountabilityToolStripMenuItem, Me.SummaryOfPARToolStripMenuItem, Me.PropertyAcknowledgementReceiptToolStripMenuItem1, Me.SummaryOfAcknowledmentReceiptToolStripMenuItem, Me.InventoryCustodianSlipToolStripMenuItem, Me.PropertyTransferReportToolStripMenuItem, Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem, Me.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem, Me.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem, Me.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem})
        Me.ftView.Image = My.Resources.Resources.Documents_48px
        Me.ftView.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ftView.Name = "ftView"
        Me.ftView.Size = New System.Drawing.Size(143, 52)
        Me.ftView.ToolTipText = "Reports"
        '
        'StockCardToolStripMenuItem1
        '
        Me.StockCardToolStripMenuItem1.Name = "StockCardToolStripMenuItem1"
        Me.StockCardToolStripMenuItem1.Size = New System.Drawing.Size(505, 26)
        Me.StockCardToolStripMenuItem1.Text = "Stock Card"
        '
        'PropertyCardToolStripMenuItem1
        '
        Me.PropertyCardToolStripMenuItem1.Name = "PropertyCardToolStripMenuItem1"
        Me.PropertyCardToolStripMenuItem1.Size = New System.Drawing.Size(505, 26)
        Me.PropertyCardToolStripMenuItem1.Text = "Property Card"
        '
        'SummaryOfPOIARToolStripMenuItem
        '
        Me.SummaryOfPOIARToolStripMenuItem.Name = "SummaryOfPOIARToolStripMenuItem"
        Me.SummaryOfPOIARToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.SummaryOfPOIARToolStripMenuItem.Text = "Summary of PO/IAR"
        '
        'SummaryOfRISToolStripMenuItem
        '
        Me.SummaryOfRISToolStripMenuItem.Name = "SummaryOfRISToolStripMenuItem"
        Me.SummaryOfRISToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.SummaryOfRISToolStripMenuItem.Text = "Summary of RIS"
        '
        'SummaryOfAccountabilityToolStripMenuItem
        '
        Me.SummaryOfAccountabilityToolStripMenuItem.Name = "SummaryOfAccountabilityToolStripMenuItem"
        Me.SummaryOfAccountabilityToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.SummaryOfAccountabilityToolStripMenuItem.Text = "Summary of Accountability"
        '
        'SummaryOfPARToolStripMenuItem
        '
        Me.SummaryOfPARToolStripMenuItem.Name = "SummaryOfPARToolStripMenuItem"
        Me.SummaryOfPARToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.SummaryOfPARToolStripMenuItem.Text = "Summary of PAR"
        '
        'PropertyAcknowledgementReceiptToolStripMenuItem1
        '
        Me.PropertyAcknowledgementReceiptToolStripMenuItem1.Name = "PropertyAcknowledgementReceiptToolStripMenuItem1"
        Me.PropertyAcknowledgementReceiptToolStripMenuItem1.Size = New System.Drawing.Size(505, 26)
        Me.PropertyAcknowledgementReceiptToolStripMenuItem1.Text = "Property Acknowledgement Receipt"
        Me.PropertyAcknowledgementReceiptToolStripMenuItem1.Visible = False
        '
        'SummaryOfAcknowledmentReceiptToolStripMenuItem
        '
        Me.SummaryOfAcknowledmentReceiptToolStripMenuItem.Name = "SummaryOfAcknowledmentReceiptToolStripMenuItem"
        Me.SummaryOfAcknowledmentReceiptToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.SummaryOfAcknowledmentReceiptToolStripMenuItem.Text = "Summary of Acknowledment Receipt"
        '
        'InventoryCustodianSlipToolStripMenuItem
        '
        Me.InventoryCustodianSlipToolStripMenuItem.Name = "InventoryCustodianSlipToolStripMenuItem"
        Me.InventoryCustodianSlipToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.InventoryCustodianSlipToolStripMenuItem.Text = "Inventory Custodian Slip"
        Me.InventoryCustodianSlipToolStripMenuItem.Visible = False
        '
        'PropertyTransferReportToolStripMenuItem
        '
        Me.PropertyTransferReportToolStripMenuItem.Name = "PropertyTransferReportToolStripMenuItem"
        Me.PropertyTransferReportToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.PropertyTransferReportToolStripMenuItem.Text = "Property Transfer Report"
        '
        'ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem
        '
        Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem.Name = "ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem"
        Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem.Text = "Report of Lost, Stolen, Damaged, Destroyed Property"
        Me.ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem.Visible = False
        '
        'InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem
        '
        Me.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem.Name = "InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem"
        Me.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem.Text = "Inventory and Inspection Report of Unserviceable Property"
        '
        'ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem
        '
        Me.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem.Name = "ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem"
        Me.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem.Text = "Report on the Physical Count of Property, Plant and Equipment"
        '
        'ReportOnThePhysicalCountOfInventoriesToolStripMenuItem
        '
        Me.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.Name = "ReportOnThePhysicalCountOfInventoriesToolStripMenuItem"
        Me.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.Size = New System.Drawing.Size(505, 26)
        Me.ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.Text = "Report on the Physical Count of Inventories"
        '
        'ftSetting
        '
        Me.ftSetting.AutoToolTip = True
        Me.ftSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SupplierToolStripMenuItem, Me.UserToolStripMenuItem, Me.OfficeToolStripMenuItem, Me.SuppliesPropertyTypeToolStripMenuItem, Me.EmployeesToolStripMenuItem, Me.ServerConnectionToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem})
        Me.ftSetting.Image = My.Resources.Resources.icons8_Settings_48
        Me.ftSetting.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ftSetting.Name = "ftSetting"
        Me.ftSetting.Size = New System.Drawing.Size(143, 52)
        Me.ftSetting.ToolTipText = "Setting"
        '
        'SupplierToolStripMenuItem
        '
        Me.SupplierToolStripMenuItem.Name = "SupplierToolStripMenuItem"
        Me.SupplierToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.SupplierToolStripMenuItem.Text = "Suppliers"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        Me.UserToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.UserToolStripMenuItem.Text = "Users"
        '
        'OfficeToolStripMenuItem
        '
        Me.OfficeToolStripMenuItem.Name = "OfficeToolStripMenuItem"
        Me.OfficeToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.OfficeToolStripMenuItem.Text = "Office"
        '
        'SuppliesPropertyTypeToolStripMenuItem
        '
        Me.SuppliesPropertyTypeToolStripMenuItem.Name = "SuppliesPropertyTypeToolStripMenuItem"
        Me.SuppliesPropertyTypeToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.SuppliesPropertyTypeToolStripMenuItem.Text = "Property Type"
        '
        'EmployeesToolStripMenuItem
        '
        Me.EmployeesToolStripMenuItem.Name = "EmployeesToolStripMenuItem"
        Me.EmployeesToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.EmployeesToolStripMenuItem.Text = "Employees"
        '
        'ServerConnectionToolStripMenuItem
        '
        Me.ServerConnectionToolStripMenuItem.Name = "ServerConnectionToolStripMenuItem"
        Me.ServerConnectionToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.ServerConnectionToolStripMenuItem.Text = "Server Connection"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(212, 26)
        Me.CheckForUpdateToolStripMenuItem.Text = "Check for Update"
        '
        'ftHelp
        '
        Me.ftHelp.AutoToolTip = True
        Me.ftHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAbout, Me.UserManualToolStripMenuItem})
        Me.ftHelp.Image = My.Resources.Resources.Help_48px
        Me.ftHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ftHelp.Name = "ftHelp"
        Me.ftHelp.Size = New System.Drawing.Size(143, 52)
        Me.ftHelp.ToolTipText = "Help"
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(174, 26)
        Me.tsmiAbout.Text = "About"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(174, 26)
        Me.UserManualToolStripMenuItem.Text = "User Manual"
        '
        'LoginToolStripMenuItem
        '
        Me.LoginToolStripMenuItem.AutoToolTip = True
        Me.LoginToolStripMenuItem.Image = My.Resources.Resources.enter_2_48px
        Me.LoginToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LoginToolStripMenuItem.Name = "LoginToolStripMenuItem"
        Me.LoginToolStripMenuItem.Size = New System.Drawing.Size(143, 52)
        Me.LoginToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'stpStatus
        '
        Me.stpStatus.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.stpStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSRole, Me.lblUsername, Me.lblCurrentDate, Me.tssNetStatus, Me.tssCampus})
        Me.stpStatus.Location = New System.Drawing.Point(156, 629)
        Me.stpStatus.Name = "stpStatus"
        Me.stpStatus.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.stpStatus.Size = New System.Drawing.Size(1091, 26)
        Me.stpStatus.TabIndex = 2
        Me.stpStatus.Text = "StatusStrip1"
        '
        'TSRole
        '
        Me.TSRole.Name = "TSRole"
        Me.TSRole.Size = New System.Drawing.Size(39, 20)
        Me.TSRole.Text = "Role"
        '
        'lblUsername
        '
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(75, 20)
        Me.lblUsername.Text = "Username"
        '
        'lblCurrentDate
        '
        Me.lblCurrentDate.Name = "lblCurrentDate"
        Me.lblCurrentDate.Size = New System.Drawing.Size(41, 20)
        Me.lblCurrentDate.Text = "Date"
        '
        'tssNetStatus
        '
        Me.tssNetStatus.AutoSize = False
        Me.tssNetStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tssNetStatus.Name = "tssNetStatus"
        Me.tssNetStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tssNetStatus.Size = New System.Drawing.Size(854, 20)
        Me.tssNetStatus.Spring = True
        Me.tssNetStatus.Text = "No Intenet Connection"
        Me.tssNetStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tssCampus
        '
        Me.tssCampus.Name = "tssCampus"
        Me.tssCampus.Size = New System.Drawing.Size(62, 20)
        Me.tssCampus.Text = "Campus"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Warning
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DORDEFEN Supply Office"
        Me.NotifyIcon1.Visible = True
        '
        'MetroSetTabPage1
        '
        Me.MetroSetTabPage1.BaseColor = System.Drawing.Color.White
        Me.MetroSetTabPage1.ImageIndex = 0
        Me.MetroSetTabPage1.ImageKey = Nothing
        Me.MetroSetTabPage1.Location = New System.Drawing.Point(0, 0)
        Me.MetroSetTabPage1.Name = "MetroSetTabPage1"
        Me.MetroSetTabPage1.Size = New System.Drawing.Size(200, 100)
        Me.MetroSetTabPage1.Style = MetroSet_UI.Design.Style.Light
        Me.MetroSetTabPage1.StyleManager = Nothing
        Me.MetroSetTabPage1.TabIndex = 0
        Me.MetroSetTabPage1.Text = Nothing
        Me.MetroSetTabPage1.ThemeAuthor = "Narwin"
        Me.MetroSetTabPage1.ThemeName = "MetroLite"
        Me.MetroSetTabPage1.ToolTipText = Nothing
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.dordefen_logo_png
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1247, 655)
        Me.Controls.Add(Me.stpStatus)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "DORDEFEN Supply Office - Inventory System"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.stpStatus.ResumeLayout(False)
        Me.stpStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ftFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ftView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ftSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ftHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stpStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblUsername As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblCurrentDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSRole As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents SummaryOfRISToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliesPropertyTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuppliesAndPPEInventoryListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryOfPARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MetroSetTabPage1 As MetroSet_UI.Child.MetroSetTabPage
    Friend WithEvents LoginToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ServerConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryOfPOIARToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSupplyAndPropertyDeliveryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupplyAndPropertyIssuanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyAccountabilityTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnserviceablePropertyAndDisposalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockCardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyCardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyTransferReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyAcknowledgementReceiptToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryCustodianSlipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RLSSDPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WasteDisposalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SummaryOfAccountabilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcknowledgementReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyAndEquipmentDetailsSoonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssNetStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssCampus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer2 As Timer
    Friend WithEvents UserManualToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReportOnThePhysicalCountOfInventoriesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SummaryOfAcknowledmentReceiptToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddPropertyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportStockRecordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckForUpdateToolStripMenuItem As ToolStripMenuItem
End Class
