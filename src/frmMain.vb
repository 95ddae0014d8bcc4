' Main MDI window of a supply and property inventory program: it starts the session, hosts every
' other screen as a child, and keeps the status bar up to date. On load it carries settings
' forward, puts the menus into the logged-out state, shows the campus read from the app config,
' and opens a login child form. Timer1 drives the clock and a periodic network check. Menu
' handlers open child screens by form name and caption through OpenWindowsForm. The login menu
' item toggles between log-in and log-out using its own tooltip text as the flag, and both log-out
' and application exit clear is_logged_in for the current user in tbl_users.
Imports System.Configuration
Imports System.ComponentModel
Imports MySql.Data.MySqlClient

Public Class frmMain
    Dim frmStock As frmNewStocks
    Public Stock As New clsStock

    ''' <summary>
    ''' Also handles MyBase.Load, alongside frmMain_Load. It pins the window to the top-left corner,
    ''' hides it, and then blocks the UI thread for five seconds with Thread.Sleep before showing it
    ''' again, so the window neither paints nor responds during that pause.
    ''' </summary>
    Private Sub User_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DesktopLocation = New Point(0, 0)
        Me.TopMost = False
        Me.Hide()
        System.Threading.Thread.Sleep(5000)
        Me.Show()
    End Sub

    Public Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Standard settings-upgrade pattern: when the flag is set, user-scoped settings from an
        ' earlier install are copied forward once, then the flag is cleared and saved so later
        ' starts skip the copy.
        If My.Settings.UpgradeRequired Then
            My.Settings.Upgrade()
            My.Settings.UpgradeRequired = False
            My.Settings.Save()
        End If
        ' The login form is created here but is shown only at the end of this method, after the
        ' splash screen has been hidden.
        Dim form As New frmLogin
        Dim configFile As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' Logged-out state: of the top menus only Settings stays enabled. The log-out branch of
        ' LoginToolStripMenuItem_Click sets nearly the same items again, so a menu added to one
        ' list usually belongs in the other too.
        ftFile.Enabled = False
        ftView.Enabled = False
        ftSetting.Enabled = True
        SupplierToolStripMenuItem.Enabled = False
        UserToolStripMenuItem.Enabled = False
        OfficeToolStripMenuItem.Enabled = False
        SuppliesPropertyTypeToolStripMenuItem.Enabled = False
        EmployeesToolStripMenuItem.Enabled = False
        CheckForUpdateToolStripMenuItem.Enabled = False
        Timer1.Start()
        ' The tooltip text "Log-In" doubles as the logged-out flag that
        ' LoginToolStripMenuItem_Click compares against, so changing this string breaks the
        ' log-in/log-out toggle.
        LoginToolStripMenuItem.ToolTipText = "Log-In"
        MenuStrip1.ShowItemToolTips = True
        LoginToolStripMenuItem.AutoToolTip = True
        If My.Computer.Network.IsAvailable Then
            tssNetStatus.Text = "Connected"
        Else
            tssNetStatus.Text = "No Internet Connection"
        End If
        ' If the config file has no "campus" key, the indexer returns Nothing and reading .Value
        ' throws a NullReferenceException during load.
        Dim campus As String = configFile.AppSettings.Settings("campus").Value
        tssCampus.Text = campus
        form.MdiParent = Me
        form.Text = "User Log-In"
        ' Turns off the WinForms check that throws when a control is touched from a thread other
        ' than the one that created it.
        Control.CheckForIllegalCrossThreadCalls = False
        ' SplashScreen is Nothing when the project defines no splash screen, and this call would
        ' then throw.
        My.Application.SplashScreen.Hide()
        form.Show()
        Timer2.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Static keeps the counter between ticks. The clock label is refreshed on every tick,
        ' while the network label is refreshed only when the counter reaches 500.
        Static i As Integer = 1
        ' hh is the 12-hour clock and tt adds the AM/PM marker, e.g. 14:05:09 shows as 02:05:09 PM.
        lblCurrentDate.Text = Format(Now, "MM/dd/yyyy hh:mm:ss tt")

        i += 1
        ' The counter starts at 1, so the first network check comes after 499 ticks. Resetting it
        ' to 0 then makes every later check 500 ticks apart.
        If i = 500 Then
            If My.Computer.Network.IsAvailable Then
                tssNetStatus.Text = "Connected"
            Else
                tssNetStatus.Text = "No Internet Connection"
            End If
            i = 0
        End If
    End Sub

    'Delivery and Release of Items
    Private Sub ReleaseItemsToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    'Reports of the Unit
    Private Sub UnitsToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NewStocksToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ReleaseStocksToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub StockCardToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Each of these menu handlers passes OpenWindowsForm the child form's class name and the
    ''' caption to show. The form name string must match an existing form class.
    ''' </summary>
    Private Sub SupplierToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupplierToolStripMenuItem.Click
        OpenWindowsForm("frmSupplier", "List of Suppliers")
    End Sub

    Private Sub UserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserToolStripMenuItem.Click
        OpenWindowsForm("frmUsers", "List of Users")
    End Sub

    Private Sub ToolStripStatusLabel1_Click(sender As Object, e As EventArgs) Handles TSRole.Click

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick

    End Sub

    ''' <summary>
    ''' Clicking the tray balloon or the tray icon itself opens the same Supplies/PPE inventory
    ''' list.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(sender As Object, e As EventArgs) Handles NotifyIcon1.BalloonTipClicked
        OpenWindowsForm("frmStock", "Supplies/PPE Inventory")
    End Sub

    Private Sub SummaryOfRISToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryOfRISToolStripMenuItem.Click
        OpenWindowsForm("frmSummaryRIS", "Summary of RIS")
    End Sub

    Private Sub NotifyIcon1_BalloonTipClosed(sender As Object, e As EventArgs) Handles NotifyIcon1.BalloonTipClosed

    End Sub

    Private Sub NotifyIcon1_Click(sender As Object, e As EventArgs) Handles NotifyIcon1.Click
        OpenWindowsForm("frmStock", "Supplies/PPE Inventory")
    End Sub

    Private Sub OfficeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OfficeToolStripMenuItem.Click
        OpenWindowsForm("frmOffice", "List of Offices")
    End Sub

    Private Sub NewStockDeliveryToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub PropertyCardToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub SuppliesPropertyTypeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliesPropertyTypeToolStripMenuItem.Click
        OpenWindowsForm("frmSupplyType", "List of Supply/Property Type")
    End Sub

    Private Sub NewEmptyPropertyCardToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmNewProperty.ShowDialog()
    End Sub

    Private Sub tsmiAbout_Click(sender As Object, e As EventArgs) Handles tsmiAbout.Click
        frmMainDesign.Show()
    End Sub

    Private Sub PropertyTransferToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NewPropertyCardToolStripMenuItem_Click(sender As Object, e As EventArgs)
        frmNewPropertyCard.Text = "New Blank Property Card"
        frmNewPropertyCard.ShowDialog()
    End Sub

    Private Sub PropertyTransferReportToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub SuppliesAndPPEInventoryListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SuppliesAndPPEInventoryListToolStripMenuItem.Click
        OpenWindowsForm("frmStock", "Inventory of Supplies/PPE")
    End Sub

    Private Sub EmployeesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmployeesToolStripMenuItem.Click
        OpenWindowsForm("frmEmpList", "List of Employees")
    End Sub

    Private Sub SummaryOfPARToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryOfPARToolStripMenuItem.Click
        OpenWindowsForm("frmSummaryPAR", "Summary of PAR")
    End Sub

    Private Sub ReportofLostMenu_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PropertyAcknowledgementReceiptToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryAndInspectionReportOfUnserviceablePropertyToolStripMenuItem.Click
        frmUnserviceableReport.Text = "Inventory and Inspection Report of Unserviceable Property"
        OpenWindowsForm("frmUnserviceableReport", "Inventory and Inspection Report of Unserviceable Property")
    End Sub

    Private Sub ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnThePhysicalCountOfPropertyPlantAndEquipmentToolStripMenuItem.Click
        frmUnserviceableReport.Text = "Report on the Physical Count of Property, Plant and Equipment"
        OpenWindowsForm("frmRPCPPE", "Report on the Physical Count of Property, Plant and Equipment")
    End Sub

    Private Sub InventoryCToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Every exit path, such as the window close box, Alt+F4, or closing the MDI parent, asks for
    ''' confirmation first.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim answer As MsgBoxResult
        answer = MsgBox("Are you sure you want to exit the application? Entered data in form/s will not be saved.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Exit")

        ' Setting e.Cancel keeps the window and its open child forms alive. With Yes, the close
        ' goes ahead after the user's login flag is cleared.
        If answer = vbNo Then
            e.Cancel = True
            Exit Sub
        Else
            ' EscapeString escapes quote and backslash characters so the username shown in
            ' lblUsername can sit inside the single-quoted SQL literal. The update matches
            ' whatever name that label holds at the moment of closing.
            Dim strQuery As String = "Update tbl_users set is_logged_in = 0 where user_name = '" & MySqlHelper.EscapeString(lblUsername.Text) & "'"
            EditDatabase(strQuery)
        End If
    End Sub

    Private Sub LoginToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoginToolStripMenuItem.Click
        ' The menu's tooltip text holds the session state. "Log-In" means no one is logged in, so
        ' the login form is opened. Any other text is treated as logged in and offers log-out.
        If LoginToolStripMenuItem.ToolTipText = "Log-In" Then
            OpenWindowsForm("frmLogin", "User Log-in")
        Else
            Dim answer As MsgBoxResult
            answer = MsgBox("Are you sure you want to log-out? Unfinished data in form/s will not be saved.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Log-out")

            If answer = vbYes Then
                LoginToolStripMenuItem.Image = My.Resources.enter_2_48px
                LoginToolStripMenuItem.ToolTipText = "Log-In"
                ' Form names are copied into a list first because closing a form removes it from
                ' Application.OpenForms, and changing that collection while iterating over it
                ' would throw.
                Dim openForms As New List(Of String)
                For Each openForm As Form In Application.OpenForms
                    ' Forms named "formName" are left out of the list, so they stay open after
                    ' log-out.
                    If Not openForm.Name = "formName" Then openForms.Add(openForm.Name)
                Next

                For Each strForm As String In openForms
                    ' The MDI parent itself is skipped so that closing children does not close the
                    ' application.
                    If strForm = "frmMain" Then Continue For
                    ' The OpenForms string indexer returns the first open form with that name.
                    ' When several children share a name, each pass through the loop closes the
                    ' next remaining one.
                    Application.OpenForms(strForm).Close()
                Next
                ' The database flag is cleared before lblUsername is reset below, because the
                ' query needs the logged-in name.
                Dim strQuery As String = "Update tbl_users set is_logged_in = 0 where user_name = '" & MySqlHelper.EscapeString(lblUsername.Text) & "'"
                EditDatabase(strQuery)
                lblUsername.Text = "User"
                TSRole.Text = "User Role:"
                ftFile.Enabled = False
                ftHelp.Enabled = True
                ftSetting.Enabled = True
                ftView.Enabled = False
                SupplierToolStripMenuItem.Enabled = False
                UserToolStripMenuItem.Enabled = False
                OfficeToolStripMenuItem.Enabled = False
                SuppliesPropertyTypeToolStripMenuItem.Enabled = False
                EmployeesToolStripMenuItem.Enabled = False
                tssCampus.Text = ""
                ' These two lines clear the VB default instance of frmLogin, which is a different
                ' object from the New frmLogin instances shown as MDI children.
                frmLogin.txtPass.Text = ""
                frmLogin.txtUsername.Text = ""

                ' A fresh login child replaces the forms that were just closed, matching the state
                ' at startup.
                Dim form As New frmLogin
                form.MdiParent = Me
                form.Text = "User Log-In"
                form.Show()
            End If
        End If
    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
    End Sub

    Private Sub ServerConnectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ServerConnectionToolStripMenuItem.Click
        ' ShowDialog blocks the main window until the server settings dialog is closed.
        frmServer.ShowDialog()
    End Sub

    Private Sub SummaryOfPOIARToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryOfPOIARToolStripMenuItem.Click
        OpenWindowsForm("frmPODetails", "")
    End Sub

    Private Sub StockCardToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StockCardToolStripMenuItem1.Click
        OpenWindowsForm("frmStockCard", "Stock Card")
    End Sub

    Private Sub NewSupplyAndPropertyDeliveryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewSupplyAndPropertyDeliveryToolStripMenuItem.Click
        OpenWindowsForm("frmNewDelivery", "New Stock Delivery")
    End Sub

    Private Sub SupplyAndPropertyIssuanceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupplyAndPropertyIssuanceToolStripMenuItem.Click
        OpenWindowsForm("frmIssuance", "Supply and Property Issuance")
    End Sub

    Private Sub PropertyCardToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PropertyCardToolStripMenuItem1.Click
        OpenWindowsForm("frmPropertyCard", "Property Card")
    End Sub

    Private Sub InventoryCustodianSlipToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InventoryCustodianSlipToolStripMenuItem.Click
        ' Both the Inventory Custodian Slip item and the Property Acknowledgement Receipt item
        ' open frmPAR. Only the caption passed differs.
        OpenWindowsForm("frmPAR", "Inventory Custodian Slip")
    End Sub

    Private Sub PropertyAcknowledgementReceiptToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PropertyAcknowledgementReceiptToolStripMenuItem1.Click
        OpenWindowsForm("frmPAR", "Property Acknowledgement Receipt")
    End Sub

    Private Sub PropertyTransferReportToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PropertyTransferReportToolStripMenuItem.Click
        OpenWindowsForm("frmPTR", "Property Transfer Report")
    End Sub

    Private Sub ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOfLostStolenDamagedDestroyedPropertyToolStripMenuItem.Click

    End Sub

    Private Sub UnserviceablePropertyAndDisposalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnserviceablePropertyAndDisposalToolStripMenuItem.Click

    End Sub

    Private Sub PropertyAccountabilityTransferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PropertyAccountabilityTransferToolStripMenuItem.Click
        OpenWindowsForm("frmPropertyTransfer", "Property Accountability Transfer")
    End Sub

    Private Sub RLSSDPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RLSSDPToolStripMenuItem.Click
        OpenWindowsForm("frmReportOnLSDDP", "Report of Lost, Stolen, Damaged or Destroyed Property")
    End Sub

    Private Sub SummaryOfAccountabilityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryOfAccountabilityToolStripMenuItem.Click
        OpenWindowsForm("frmAccountability", "Summary of Accountability")
    End Sub

    Private Sub AcknowledgementReceiptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcknowledgementReceiptToolStripMenuItem.Click
        OpenWindowsForm("frmAcknowledgementReceipt", "Acknowledgement Receipt")
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

    End Sub

    Private Sub UserManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserManualToolStripMenuItem.Click
        ' On Unix-like systems the PDF is handed to xdg-open, with its path wrapped in quotes
        ' because it contains spaces.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """Resources/Software Documentation Supply Office.pdf""")
        Else
            ' Elsewhere the path is started directly and the system opens it with the associated
            ' viewer. Both paths are relative to the process's current working directory, not the
            ' executable's folder.
            Process.Start("Resources\Software Documentation Supply Office.pdf")
        End If
    End Sub

    Private Sub ReportOnThePhysicalCountOfInventoriesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportOnThePhysicalCountOfInventoriesToolStripMenuItem.Click
        frmRPCI.Text = "Report on the Physical Count of Inventories"
        OpenWindowsForm("frmRPCI", "Report on the Physical Count of Inventories")
    End Sub

    Private Sub SummaryOfAcknowledmentReceiptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryOfAcknowledmentReceiptToolStripMenuItem.Click
        frmSummaryofAR.Text = "Summary of Acknowledgement Receipts"
        OpenWindowsForm("frmSummaryofAR", "Summary of Acknowledgement Receipts")
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

    End Sub

    Private Sub AddPropertyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddPropertyToolStripMenuItem.Click
        ' The Excel import runs synchronously on the UI thread, so the window is unresponsive
        ' until it finishes. An exception from it skips the success message and propagates out of
        ' the click handler.
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "Excel Files|*.xls;*.xlsx|All Files|*.*"
        openFileDialog.Title = "Select Excel File"
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Dim filePath As String = openFileDialog.FileName
            ' The method is called through the class name, which requires ExportDataToMySQL to be
            ' Shared. It does not go through the Stock field.
            clsStock.ExportDataToMySQL(filePath)
            MessageBox.Show("Data exported successfully.")
        End If
    End Sub

    Private Sub tssCampus_Click(sender As Object, e As EventArgs) Handles tssCampus.Click

    End Sub

    Private Sub ImportStockRecordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportStockRecordToolStripMenuItem.Click
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "Excel Files|*.xls;*.xlsx|All Files|*.*"
        openFileDialog.Title = "Select Excel File"
        If openFileDialog.ShowDialog() = DialogResult.OK Then
            Dim filePath As String = openFileDialog.FileName
            Dim frmLoading As New frmUploadLoading()
            ' Unlike AddProperty, this import runs on a BackgroundWorker so the loading form can
            ' appear while the database work proceeds on a thread-pool thread.
            Dim worker As New BackgroundWorker()
            ' The lambda captures filePath. DoWork must not touch any controls, because it runs
            ' off the UI thread.
            AddHandler worker.DoWork, Sub(senderObj, eArgs)
                                          ' Perform the database operation in a background thread
                                          clsStock.ExportSuppliesDataToMySQL(filePath)
                                      End Sub

            ' If DoWork throws, BackgroundWorker catches the exception and passes it in
            ' eArgs.Error instead of rethrowing it. This handler closes the loading form and shows
            ' that error, or the success message when there is none.
            AddHandler worker.RunWorkerCompleted, Sub(senderObj, eArgs)
                                                      ' Close the loading form when the background operation is completed
                                                      frmLoading.Close()
                                                      ' RunWorkerCompleted is raised on the UI thread when
                                                      ' the worker is started from it, so closing the form
                                                      ' and showing the message box here need no
                                                      ' marshalling.
                                                      MessageBox.Show(If(eArgs.Error Is Nothing, "Data exported successfully.", eArgs.Error.Message))
                                                  End Sub
            ' The loading form is shown modeless, before the work starts, so it is visible for the
            ' whole import. Nothing here stops the user from starting a second import meanwhile.
            frmLoading.Show()
            worker.RunWorkerAsync()
        End If
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckForUpdates()
    End Sub

    Private Sub stpStatus_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles stpStatus.ItemClicked

    End Sub
End Class
