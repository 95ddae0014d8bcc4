Imports System.Globalization

''' <summary>
''' Property Transfer Report. Its caption picks the mode: "Edit PTR No. ..." keeps what frmPTR
''' filled, "Update Transfer Details" loads the PTR whose number is in StrProNoTransfer, and any
''' other caption starts a new PTR (for the property in StrProNoTransfer when one is given).
''' </summary>
Public Class frmPropertyTransfer
    ''' <summary>
    ''' Load compares this with ""; in VB a string that is Nothing also equals "", so an unset value
    ''' starts a blank new PTR.
    ''' </summary>
    Public StrProNoTransfer As String
    Dim TransProperty As New clsProperty
    Dim Employee As New clsEmployee
    Dim Issuance As New clsIssuance
    ''' <summary>
    ''' loaded keeps the TextChanged, ValueChanged and CellValueChanged handlers idle while Load or
    ''' FormClosed fills or clears controls. filling is True while SetProperty writes grid cells, so
    ''' dgTransfer_CellValueChanged ignores those writes instead of treating them as user picks and
    ''' calling SetProperty again.
    ''' </summary>
    Dim loaded, filling As Boolean
    ''' <summary>
    ''' Taken once, after Load has filled the form. In the edit modes btnSave passes this value to
    ''' UpdatePTR instead of the picker's current date, while the transfer rows it writes use the
    ''' picker's date.
    ''' </summary>
    Dim origDate As Date

    Private Sub frmPropertyTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFromOfficer.AutoCompleteCustomSource.Clear()
        ' Suggests only officers named as from_officer on rows whose to_officer is still null,
        ' leaving out blank names.
        For Each row As DataRow In LocalConnect("Select distinct from_officer from tbl_transfer where to_officer is null and from_officer <> ''").Rows
            txtFromOfficer.AutoCompleteCustomSource.Add(row(0).ToString)
        Next
        txtToOfficer.AutoCompleteCustomSource.Clear()
        ' Column 1 of each employee row feeds the receiving-officer suggestions.
        For Each row As DataRow In Employee.EmployeeList("").Rows
            txtToOfficer.AutoCompleteCustomSource.Add(row(1).ToString)
        Next

        If Me.Text = "Update Transfer Details" Then
            ClearForm()
            LoadPTR(StrProNoTransfer)
        ElseIf Not Me.Text.StartsWith("Edit PTR No.") Then
            ClearForm()
            ' ClearForm has just set the picker to Now, so the new number derives from the current
            ' time. The invariant culture keeps the date string in this fixed format on any
            ' locale.
            txtPTR.Text = TransProperty.NewPTR(dtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
            If StrProNoTransfer <> "" Then
                ' If several open rows exist for the property, the last one's officer is left in
                ' the box; with none the box stays empty. loaded is still False here, so this text
                ' change lists nothing yet.
                For Each row As DataRow In LocalConnect("Select from_officer from tbl_transfer where property_no = @p0 and to_officer is null", StrProNoTransfer).Rows
                    txtFromOfficer.Text = row(0).ToString
                Next
                ' Rows.Add returns the new row's index. SetProperty fills that row, or removes it
                ' if the property is already listed.
                SetProperty(dgTransfer.Rows.Add(), StrProNoTransfer)
            End If
        End If
        origDate = dtDate.Value
        ' Called directly because the officer text set above arrived while loaded was False, so
        ' txtFromOfficer_TextChanged skipped it.
        ListHeldProperty()
        loaded = True
        ' SetProperty skips RefreshPARICS while loaded is False, so the PAR and ICS grids for rows
        ' added during Load are built here.
        RefreshPARICS()
    End Sub

    ''' <summary>
    ''' Leaves the item lists of the combo columns alone; ListHeldProperty and FormClosed clear
    ''' those.
    ''' </summary>
    Private Sub ClearForm()
        dgTransfer.Rows.Clear()
        dgPAR.Rows.Clear()
        dgICS.Rows.Clear()
        For Each t As TextBox In {txtFund, txtPTR, txtFromOfficer, txtToOfficer, txtOffice, txtPAR, txtICS, txtOthers, txtReason}
            t.Text = ""
        Next
        For Each c As CheckBox In {checkboxDonation, checkboxReloc, checkboxReass, checkboxOthers}
            c.Checked = False
        Next
        ' When loaded is True and the form is making a new PTR, this also raises
        ' dtDate_ValueChanged, which computes a fresh PTR number.
        dtDate.Value = Now
    End Sub

    ''' <summary>Fills the form from the rows of one PTR.</summary>
    Private Sub LoadPTR(StrPTRNo As String)
        txtPTR.Text = StrPTRNo
        ' One row comes back per property on the PTR. The header fields are rewritten from every
        ' row, so the last row's values remain.
        For Each row As DataRow In TransProperty.SelectPTRnoDetails(StrPTRNo).Rows
            txtFromOfficer.Text = row(14).ToString
            txtToOfficer.Text = row(12).ToString
            txtOffice.Text = row(13).ToString
            txtFund.Text = row(11).ToString
            txtReason.Text = row(10).ToString
            SetTransferType(row(9).ToString)
            dtDate.Value = CDate(row(15))
            ' The same distinct query runs once per property row. A number starting with ICS goes
            ' to txtICS and one starting with PAR to txtPAR; if several share a prefix, the last
            ' one read wins.
            For Each par As DataRow In LocalConnect("Select distinct par_no from tbl_transfer where ptr_no = @p0", StrPTRNo).Rows
                If par(0).ToString.StartsWith("ICS") Then txtICS.Text = par(0).ToString
                If par(0).ToString.StartsWith("PAR") Then txtPAR.Text = par(0).ToString
            Next
            ' SetProperty fills the row from the property record. Quantity and condition are then
            ' overwritten with the values stored on this PTR.
            Dim i As Integer = dgTransfer.Rows.Add()
            SetProperty(i, row(2).ToString)
            dgTransfer.Rows(i).Cells("clmQTY").Value = row(4).ToString
            ' Condition comes from a second query keyed on both PTR and property number, using the
            ' first match.
            dgTransfer.Rows(i).Cells("clmCondition").Value = LocalConnect("Select con_ppe from tbl_transfer where ptr_no = @p0 and property_no = @p1", StrPTRNo, row(2).ToString).Rows(0)(0).ToString
        Next
    End Sub

    ''' <summary>
    ''' Checks at most one named box. Any other non-empty text checks Others and copies the text, so
    ''' "Return" leaves Others checked with "Return" in txtOthers. Empty text only clears the three
    ''' named boxes.
    ''' </summary>
    Private Sub SetTransferType(StrType As String)
        checkboxDonation.Checked = StrType = "Donation"
        checkboxReloc.Checked = StrType = "Relocation"
        checkboxReass.Checked = StrType = "Reassignment"
        If StrType <> "" And Not (checkboxDonation.Checked Or checkboxReloc.Checked Or checkboxReass.Checked) Then
            checkboxOthers.Checked = True
            txtOthers.Text = StrType
        End If
    End Sub

    ''' <summary>
    ''' Reverses SetTransferType. Others with blank text gives "", which btnSave treats as no type
    ''' chosen.
    ''' </summary>
    Private Function TransferType() As String
        If checkboxDonation.Checked Then Return "Donation"
        If checkboxReloc.Checked Then Return "Relocation"
        If checkboxReass.Checked Then Return "Reassignment"
        If checkboxOthers.Checked Then Return txtOthers.Text.Trim
        Return ""
    End Function

    ''' <summary>One type at a time: checking a box clears the others.</summary>
    Private Sub checkbox_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxDonation.CheckedChanged, checkboxReloc.CheckedChanged, checkboxReass.CheckedChanged, checkboxOthers.CheckedChanged
        Dim box As CheckBox = CType(sender, CheckBox)
        If box.Checked Then
            For Each c As CheckBox In {checkboxDonation, checkboxReloc, checkboxReass, checkboxOthers}
                If c IsNot box Then c.Checked = False
            Next
        End If
        ' Also runs on unchecks, including those made by the loop above, so txtOthers is disabled
        ' whenever Others ends up cleared.
        txtOthers.Enabled = checkboxOthers.Checked
    End Sub

    ''' <summary>The property numbers and descriptions offered are those the accountable officer holds.</summary>
    Private Sub ListHeldProperty()
        ' The choices are reset only when the grid holds no real rows. Otherwise they are kept, so
        ' that property numbers already in rows stay among the combo items a combo cell's value
        ' must match.
        If dgTransfer.Rows.Cast(Of DataGridViewRow).All(Function(r) r.IsNewRow) Then
            clmPropertyNo.Items.Clear()
            clmDesc.Items.Clear()
        End If
        For Each row As DataRow In TransProperty.ListPropertyOnTransferPerUser(txtFromOfficer.Text.Trim).Rows
            AddItem(clmPropertyNo, row(0).ToString)
            ' Descriptions are built as "col1, col2", the same text dgTransfer_CellValueChanged
            ' matches to find the property number.
            AddItem(clmDesc, row(1).ToString & ", " & row(2).ToString)
        Next
    End Sub

    Private Sub AddItem(column As DataGridViewComboBoxColumn, value As String)
        If Not column.Items.Contains(value) Then column.Items.Add(value)
    End Sub

    Private Sub txtFromOfficer_TextChanged(sender As Object, e As EventArgs) Handles txtFromOfficer.TextChanged
        ' Runs on every keystroke, widening the choices (or resetting them if the grid is empty)
        ' for the name typed so far.
        If loaded Then ListHeldProperty()
    End Sub

    Private Sub txtToOfficer_TextChanged(sender As Object, e As EventArgs) Handles txtToOfficer.TextChanged
        If Not loaded Then Exit Sub
        ' The office comes from column 3 of the last employee the search returns. With no match
        ' the office is left as it was.
        For Each row As DataRow In Employee.EmployeeSearch(txtToOfficer.Text.Trim).Rows
            txtOffice.Text = row(3).ToString
        Next
    End Sub

    Private Sub dtDate_ValueChanged(sender As Object, e As EventArgs) Handles dtDate.ValueChanged
        ' Only a new PTR takes its number from the date; the edit modes keep the loaded number.
        If loaded And Not Me.Text.StartsWith("Edit PTR No.") And Me.Text <> "Update Transfer Details" Then
            txtPTR.Text = TransProperty.NewPTR(dtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        End If
    End Sub

    ''' <summary>Fills a row of the transfer grid with one property's details.</summary>
    Private Sub SetProperty(i As Integer, StrPropertyNo As String)
        ' Checks every other row for the same property number. On a match the row at i is removed,
        ' so the new pick is undone rather than kept twice.
        For r As Integer = 0 To dgTransfer.Rows.Count - 1
            If r <> i AndAlso CStr(dgTransfer.Rows(r).Cells("clmPropertyNo").Value) = StrPropertyNo Then
                MsgBox("Item already selected. Please select other item.", vbInformation, "Cannot Select Item")
                dgTransfer.Rows.RemoveAt(i)
                Exit Sub
            End If
        Next
        filling = True
        ' Number and description are added to the combo items before the cells are set, because a
        ' combo cell's value must be one of its items. If no property row comes back, the grid row
        ' is left as it was.
        For Each row As DataRow In TransProperty.ListAllProperty(StrPropertyNo).Rows
            AddItem(clmPropertyNo, StrPropertyNo)
            AddItem(clmDesc, row(2).ToString)
            With dgTransfer.Rows(i)
                .Cells(0).Value = "Remove"
                .Cells("clmDateAcq").Value = row(0).ToString
                .Cells("clmPropertyNo").Value = StrPropertyNo
                .Cells("clmDesc").Value = row(2).ToString
                .Cells("clmUnit").Value = row(3).ToString
                .Cells("clmQTY").Value = row(4).ToString
                .Cells("clmValue").Value = row(5).ToString
                .Cells("clmTotal").Value = row(6).ToString
            End With
            ' The fund is taken from the first property added and kept after that.
            If txtFund.Text = "" Then txtFund.Text = row(7).ToString
        Next
        filling = False
        If loaded Then RefreshPARICS()
    End Sub

    Private Sub dgTransfer_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgTransfer.CurrentCellDirtyStateChanged
        If dgTransfer.IsCurrentCellDirty AndAlso TypeOf dgTransfer.CurrentCell Is DataGridViewComboBoxCell Then
            ' Commits a combo pick at once, so CellValueChanged fires when the user selects
            ' instead of when the cell loses focus.
            dgTransfer.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub dgTransfer_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgTransfer.CellValueChanged
        If Not loaded Or filling Or e.RowIndex < 0 Then Exit Sub
        Dim value As String = CStr(dgTransfer.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        ' Mono raises this for a pick on the new row before it commits the row, and the cell reads
        ' empty until then: the pick is still in the editing control.
        If value = "" AndAlso dgTransfer.EditingControl IsNot Nothing Then value = dgTransfer.EditingControl.Text
        If value = "" Then Exit Sub
        If e.ColumnIndex = clmPropertyNo.Index Then
            ' BeginInvoke runs SetProperty after the grid finishes this event, since SetProperty
            ' may rewrite or remove the very row being edited.
            BeginInvoke(New Action(Sub() SetProperty(e.RowIndex, value)))
        ElseIf e.ColumnIndex = clmDesc.Index Then
            ' Rebuilds the "col1, col2" text from the officer's held property to find which number
            ' the picked description belongs to. The first match is used; no match does nothing.
            For Each row As DataRow In TransProperty.ListPropertyOnTransferPerUser(txtFromOfficer.Text.Trim).Rows
                If row(1).ToString & ", " & row(2).ToString = value Then
                    Dim propertyNo As String = row(0).ToString
                    BeginInvoke(New Action(Sub() SetProperty(e.RowIndex, propertyNo)))
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub dgTransfer_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgTransfer.CellContentClick
        ' Column 0 is the button column that SetProperty labels "Remove". The grid's new row is
        ' skipped.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = 0 AndAlso Not dgTransfer.Rows(e.RowIndex).IsNewRow Then
            dgTransfer.Rows.RemoveAt(e.RowIndex)
            RefreshPARICS()
        End If
    End Sub

    ''' <summary>Items of 15000 and more go to the PAR grid, cheaper ones to the ICS grid.</summary>
    Private Sub RefreshPARICS()
        dgPAR.Rows.Clear()
        dgICS.Rows.Clear()
        ' Both grids are rebuilt from scratch on every call.
        For Each r As DataGridViewRow In dgTransfer.Rows
            If r.IsNewRow OrElse CStr(r.Cells("clmPropertyNo").Value) = "" Then Continue For
            Dim StrPropertyNo As String = r.Cells("clmPropertyNo").Value.ToString
            For Each row As DataRow In TransProperty.DisplayItemProperty(StrPropertyNo, "", "").Rows
                Dim qty As Integer = Val(row(5).ToString)
                ' Quantity and unit value come from DisplayItemProperty, not from the edited grid
                ' cells. For example, a unit value of 20000 with quantity 2 goes to dgPAR with
                ' total 40000, while 14999 goes to dgICS.
                Dim grid As DataGridView = If(Val(row(6).ToString) >= 15000, dgPAR, dgICS)
                grid.Rows.Add(qty, row(2).ToString, row(0).ToString, row(1).ToString, StrPropertyNo, row(6).ToString, Val(row(6).ToString) * qty, row(7).ToString)
            Next
        Next
    End Sub

    ''' <summary>A new PAR/ICS number for the receiving officer: the prefix, then the month and initials.</summary>
    Private Function NewReceiptNo(StrPrefix As String) As String
        Dim initials As String = ""
        ' RemoveEmptyEntries drops repeated spaces, so "Ab  Cd Ef" gives "ACE".
        For Each word As String In txtToOfficer.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            initials &= word(0)
        Next
        Return StrPrefix & Issuance.StrPARNo(dtDate.Value, initials)
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Only rows with a property number are saved, so the new row and unfinished picks are left
        ' out.
        Dim rows = dgTransfer.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells("clmPropertyNo").Value) <> "").ToList
        If txtFromOfficer.Text.Trim = "" Or txtToOfficer.Text.Trim = "" Or TransferType() = "" Or txtReason.Text.Trim = "" Or rows.Count = 0 Then
            MsgBox("Please fill-up the form properly: accountable officers, transfer type, reason and at least one property.", vbExclamation, "Unable To Save")
            Exit Sub
        End If
        If txtFromOfficer.Text.Trim = txtToOfficer.Text.Trim Then
            MsgBox("The new accountable officer is the same as the current one.", vbExclamation, "Unable To Save")
            Exit Sub
        End If
        Dim sqlDate As String = dtDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        Dim editing As Boolean = Me.Text.StartsWith("Edit PTR No.") Or Me.Text = "Update Transfer Details"
        If editing Then
            ' In the edit modes the header is updated first, keyed by origDate. The rows below are
            ' written with NewPropertyTransfer in both modes.
            TransProperty.UpdatePTR(txtPTR.Text, txtToOfficer.Text.Trim, txtFromOfficer.Text.Trim, txtOffice.Text.Trim, TransferType(), origDate.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture),
                                    "", "", "", "", "", txtReason.Text.Trim, frmMain.lblUsername.Text, txtFund.Text.Trim)
        Else
            ' A new PTR is renumbered at save time from the picker's date, replacing the number
            ' shown while the form was filled in.
            txtPTR.Text = TransProperty.NewPTR(sqlDate)
        End If
        ' A receipt number is made only for a grid that has rows and when none is shown yet;
        ' LoadPTR may already have filled one.
        If dgPAR.RowCount > 0 And txtPAR.Text.Trim = "" Then txtPAR.Text = NewReceiptNo("PAR-")
        If dgICS.RowCount > 0 And txtICS.Text.Trim = "" Then txtICS.Text = NewReceiptNo("ICS-")

        For Each r As DataGridViewRow In rows
            Dim StrPropertyNo As String = r.Cells("clmPropertyNo").Value.ToString
            ' The property goes under the PAR number if RefreshPARICS put it in column 4 of dgPAR,
            ' and under the ICS number otherwise.
            Dim StrPAR As String = If(dgPAR.Rows.Cast(Of DataGridViewRow).Any(Function(p) CStr(p.Cells(4).Value) = StrPropertyNo), txtPAR.Text.Trim, txtICS.Text.Trim)
            TransProperty.NewPropertyTransfer(txtPTR.Text, StrPropertyNo, sqlDate, CStr(r.Cells("clmCondition").Value), txtFromOfficer.Text.Trim, txtToOfficer.Text.Trim,
                                              TransferType(), txtReason.Text.Trim, txtFromOfficer.Text.Trim, txtToOfficer.Text.Trim, CStr(r.Cells("clmQTY").Value),
                                              CStr(r.Cells("clmTotal").Value), txtOffice.Text.Trim, StrPAR, "", frmMain.lblUsername.Text, txtFund.Text.Trim)
        Next
        ' Success means at least one tbl_transfer row now carries this PTR number; otherwise the
        ' method ends with no message and the form unchanged.
        If LocalConnect("Select ptr_no from tbl_transfer where ptr_no = @p0", txtPTR.Text).Rows.Count = 0 Then Exit Sub
        MsgBox("Property transfer saved under PTR No. " & txtPTR.Text & ". Properties are now under the accountability of " & txtToOfficer.Text.Trim & ".", vbInformation, "Property Transfer")
        If editing Then
            Close()
        Else
            ' loaded is still True here, so clearing the officer re-lists held property for an
            ' empty name and the new date already renumbers the PTR; the renumbering below repeats
            ' it from Now.
            ClearForm()
            loaded = False
            txtPTR.Text = TransProperty.NewPTR(Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
            loaded = True
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ''' <summary>The callers reuse the default instance: it is left empty for the next caller.</summary>
    Private Sub frmPropertyTransfer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Cleared first, so the text and date changes in ClearForm start no lookups.
        loaded = False
        ClearForm()
        ' ClearForm keeps these combo item lists, so they are emptied here.
        clmPropertyNo.Items.Clear()
        clmDesc.Items.Clear()
        StrProNoTransfer = ""
        ' The next opening starts a new PTR unless the caller sets the caption again.
        Me.Text = "Property Accountability Transfer"
    End Sub
End Class
