' A Windows Forms screen for filling in a property report. On load it fills the grid's item
' columns and the person pickers. Choosing a user or report date refreshes the report number and
' narrows the item columns to that user's property on transfer. Editing a property number or
' description in the grid looks the item up and fills the rest of that row. The four class-level
' helper objects are shared by every handler and supply all lookups. Export copies header fields
' and grid rows into a workbook template through late-bound Excel automation.
Imports MySql.Data.MySqlClient
Imports System.Globalization

Public Class frmRLSDDP
    ''' <summary>
    ''' Supplies the item list, single-item lookups and the report number to the load, cell-edit,
    ''' date and user handlers.
    ''' </summary>
    Dim UnserviceablePro As New clsUnserviceableProp()
    Dim Employee As New clsEmployee()
    Dim Users As New clsUsers()
    Dim TransProperty As New clsProperty()

    ''' <summary>
    ''' The person pickers are cleared before filling, but the two grid item columns are not, so
    ''' they start with the whole PropertyList (its columns 0 and 1) until a user is picked.
    ''' </summary>
    Private Sub frmRLSDDP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbApprovedBy.Items.Clear()
        cbInspectedBy.Items.Clear()
        cbReceivedBy.Items.Clear()
        cbSupervisor.Items.Clear()
        cbUser.Items.Clear()

        'Display item details
        For Each item As DataRow In UnserviceablePro.PropertyList.Rows
            clmPropertyNo.Items.Add(item(0))
            clmProperty.Items.Add(item(1))
        Next

        'Display users
        For Each employees As DataRow In Employee.EmployeeList("").Rows
            cbUser.Items.Add(employees(1))
            cbSupervisor.Items.Add(employees(1))
            cbInspectedBy.Items.Add(employees(1))
            cbApprovedBy.Items.Add(employees(1))
        Next

        ' Received-by names come from the user list's column 0, not from employees.
        For Each userperson As DataRow In Users.DisplayUsers().Rows
            cbReceivedBy.Items.Add(userperson(0))
        Next


    End Sub


    ''' <summary>
    ''' Wired to dtDateRet, yet the number is built from dtDate's value, so changing the received
    ''' date only recomputes it for the report date.
    ''' </summary>
    Private Sub dtDateRec_ValueChanged(sender As Object, e As EventArgs) Handles dtDateRet.ValueChanged
        txtRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(dtDate.Value, "R")
    End Sub

    Private Sub DGItems_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGItems.CellContentClick


    End Sub
    ''' <summary>
    ''' Makes grid combo editors typeable with suggestions from the column's own items, so a number
    ''' or description can be typed instead of scrolled for.
    ''' </summary>
    Private Sub DGItems_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGItems.EditingControlShowing
        If TypeOf e.Control Is DataGridViewComboBoxEditingControl Then
            CType(e.Control, System.Windows.Forms.ComboBox).DropDownStyle = ComboBoxStyle.DropDown
            CType(e.Control, System.Windows.Forms.ComboBox).AutoCompleteSource = AutoCompleteSource.ListItems
            CType(e.Control, System.Windows.Forms.ComboBox).AutoCompleteMode = AutoCompleteMode.Suggest
        End If
    End Sub

    Private Sub ClmCBItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim ClickedCombo As ComboBox = CType(sender, ComboBox)
    End Sub

    ''' <summary>
    ''' Column 0 holds the property number and column 1 the description. The lookup result has a
    ''' different column layout for each case (by number, PAR is at 1; by description, PAR is at 2).
    ''' Values go to CurrentRow. If several rows match, the last one wins. If nothing matches, the
    ''' row is left as it was.
    ''' </summary>
    Private Sub DGItems_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGItems.CellEndEdit
        Dim propertyNum, item As String

        If e.ColumnIndex = 0 Then
            propertyNum = DGItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            For Each Details As DataRow In UnserviceablePro.ItemDetails(propertyNum, "").Rows
                DGItems.CurrentRow.Cells("clmProperty").Value = Details(0).ToString()
                DGItems.CurrentRow.Cells("clmPAR").Value = Details(1).ToString()
                DGItems.CurrentRow.Cells("clmQTY").Value = Details(2).ToString()
                DGItems.CurrentRow.Cells("clmAcqCost").Value = Details(3).ToString()
            Next

        ElseIf e.ColumnIndex = 1 Then
            item = DGItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value

            For Each Details As DataRow In UnserviceablePro.ItemDetails("", item).Rows
                DGItems.CurrentRow.Cells("clmPropertyNo").Value = Details(0).ToString()
                DGItems.CurrentRow.Cells("clmPAR").Value = Details(2).ToString()
                DGItems.CurrentRow.Cells("clmQTY").Value = Details(3).ToString()
                DGItems.CurrentRow.Cells("clmAcqCost").Value = Details(4).ToString()
            Next

        End If

    End Sub

    ''' <summary>
    ''' Collects the first letter of each space-separated name part. For "Ana Cruz" that gives "AC".
    ''' An empty part, from empty text or a double space ("Ana  Cruz" splits to "Ana", "", "Cruz"),
    ''' exits before anything is refreshed.
    ''' </summary>
    Private Sub cbUser_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbUser.SelectedIndexChanged
        Dim arregloDeDatos As String() = cbUser.Text.Split()
        Dim Last, Initials As String

        Last = ""

        'getting the first letter of each name
        For Each substring As String In arregloDeDatos
            If substring = "" Then
                Exit Sub
            End If
            Last = Last & substring(0)
        Next


        txtRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(dtDate.Value, "R")

        ' Item columns are emptied and refilled from this user's transfer list. The description
        ' shown is that list's columns 1 and 2 joined with ", ".
        clmPropertyNo.Items.Clear()
        clmProperty.Items.Clear()

        Dim TranList As DataTable = TransProperty.ListPropertyOnTransferPerUser(cbUser.Text)


        For Each TP As DataRow In TranList.Rows
            Dim ItemDesc As String = TP(1).ToString() + ", " + TP(2).ToString()

            clmPropertyNo.Items.Add(TP(0).ToString())
            clmProperty.Items.Add(ItemDesc)

        Next

    End Sub

    ''' <summary>
    ''' The supervisor name is copied into approved-by. Both designations take columns 2 and 3 of
    ''' the search result, and the last matching row wins.
    ''' </summary>
    Private Sub cbSupervisor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSupervisor.SelectedIndexChanged
        cbApprovedBy.Text = cbSupervisor.Text
        For Each SupNameDetails As DataRow In Employee.EmployeeSearch(cbSupervisor.Text).Rows
            txtDesignation1.Text = SupNameDetails(2) + ", " + SupNameDetails(3)
            txtDesignation2.Text = SupNameDetails(2) + ", " + SupNameDetails(3)
        Next

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' The fixed invariant format keeps the date text independent of the PC's regional
            ' settings.
            Dim dateReported As String = dtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim dateReceived As String = dtDateRet.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Dim lostTo, stolenTo, damagedto, destroyedTo, policeNotified As String

            ' Stops at RowCount - 2, leaving out the grid's last row. An empty cell makes ToString
            ' throw, which lands in the Catch and is shown in a message box.
            For c As Integer = 0 To DGItems.RowCount - 2 Step 1
                lostTo = DGItems.Item(0, c).Value.ToString()
                stolenTo = DGItems.Item(3, c).Value.ToString()
                damagedto = DGItems.Item(5, c).Value.ToString()
                destroyedTo = DGItems.Item(6, c).Value.ToString()
                policeNotified = DGItems.Item(7, c).Value.ToString()

            Next

            MsgBox("RLSDDP details saved. Properties availability updated.", MsgBoxStyle.Information, "RLSDDP Form")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "RLSDDP Form")

        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim ApplExcel, WBook, WSheet As Object
        Dim r, c, SpaceR, cellCount As Integer

        ' Starts at 14 and is incremented before each write, so the first item lands on sheet row
        ' 15.
        SpaceR = 14

        ' Combine receives a one-item array, so path is just the Documents path plus the reports
        ' folder name.
        Dim path As String = IO.Path.Combine({My.Computer.FileSystem.SpecialDirectories.MyDocuments + "/DORDEFEN-SupplySystemReports"})
        ' Created before the Try, so a failure to start Excel is not handled by the Catch below.
        ApplExcel = CreateObject("Excel.Application")
        Try

        WBook = ApplExcel.Workbooks.Open(path + "\RLSDDP.xlsx")
        WSheet = WBook.WorkSheets(1)

        ' Excludes the last grid row. With three items plus the new-entry row, RowCount is 4, col
        ' is 3, and sheet rows 15 to 17 are written.
        Dim col As Integer = DGItems.RowCount - 1


        WSheet.cells(7, 2) = cbSupervisor.Text.Trim()
        WSheet.cells(9, 2) = txtDesignation1.Text.Trim()

        WSheet.cells(7, 13) = txtRLSDDP.Text.Trim()
        WSheet.cells(9, 13) = dtDate.Text.Trim()

        WSheet.cells(29, 1) = cbUser.Text.Trim()
        WSheet.cells(28, 5) = cbSupervisor.Text.Trim()
        WSheet.cells(31, 5) = txtDesignation1.Text.Trim()
        WSheet.cells(28, 13) = cbReceivedBy.Text.Trim()
        WSheet.cells(31, 14) = dtDateRet.Text.Trim()


        For r = 1 To col

            SpaceR = SpaceR + 1
            Dim PropertyN As String = DGItems.Rows(r - 1).Cells(0).Value

            ' The property number from grid column 0 is written to column G only for the first
            ' item row.
            If r = 1 Then
                WSheet.cells(SpaceR, 7) = PropertyN
            End If

            For c = 1 To DGItems.Columns.Count - 1

                cellCount = 1 + cellCount

                ' Grid-to-sheet mapping: column 2 goes to A, 1 to B, 3 to F, 4 to H and 5 to I.
                If c = 2 Then
                    Dim PropN As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()
                    WSheet.cells(SpaceR, 1) = PropN

                ElseIf c = 1 Then
                    Dim DescProperty As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()
                    WSheet.cells(SpaceR, 2) = DescProperty

                ElseIf c = 3 Then
                    Dim QTY As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()
                    WSheet.cells(SpaceR, 6) = QTY

                ElseIf c = 4 Then
                    Dim PAR As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()
                    WSheet.cells(SpaceR, 8) = PAR

                ElseIf c = 5 Then
                    Dim AcqCost As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()
                    WSheet.cells(SpaceR, 9) = AcqCost

                ElseIf c = 6 Then
                    Dim Status As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()

                    ' Any status other than exactly "Functional" marks column N instead of M.
                    If Status = "Functional" Then
                        WSheet.cells(SpaceR, 13) = "X"
                    Else
                        WSheet.cells(SpaceR, 14) = "X"
                    End If

                ElseIf c = 7 Then
                    Dim PolN As String = DGItems.Rows(r - 1).Cells(c).Value.ToString()

                    ' Only exactly "Yes" marks column O; anything else marks P.
                    If PolN = "Yes" Then
                        WSheet.cells(SpaceR, 15) = "X"
                    Else
                        WSheet.cells(SpaceR, 16) = "X"
                    End If

                End If


            Next

        Next

        WSheet = Nothing
        ' On success the filled, unsaved workbook is left open in a visible Excel window.
        ApplExcel.Visible = True
        Catch
            ' On any error the Excel instance is closed, then the exception is rethrown to the
            ' caller.
            ApplExcel.Quit()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the user handler's steps. With no user chosen, cbUser.Text splits into one empty
    ''' part, so the method exits without changing the number or the item lists.
    ''' </summary>
    Private Sub dtDate_ValueChanged(sender As Object, e As EventArgs) Handles dtDate.ValueChanged
        Dim arregloDeDatos As String() = cbUser.Text.Split()
        Dim Last, Initials As String

        Last = ""

        'getting the first letter of each name
        For Each substring As String In arregloDeDatos
            If substring = "" Then
                Exit Sub
            End If
            Last = Last & substring(0)

        Next


        txtRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(dtDate.Value, "R")

        clmPropertyNo.Items.Clear()
        clmProperty.Items.Clear()

        Dim TranList As DataTable = TransProperty.ListPropertyOnTransferPerUser(cbUser.Text)


        For Each TP As DataRow In TranList.Rows
            Dim ItemDesc As String = TP(1).ToString() + ", " + TP(2).ToString()

            clmPropertyNo.Items.Add(TP(0).ToString())
            clmProperty.Items.Add(ItemDesc)

        Next
    End Sub
End Class
