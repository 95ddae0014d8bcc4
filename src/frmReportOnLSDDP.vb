' Builds and saves a report that marks property held under a PAR number as unserviceable. The user
' picks an accountable officer, then one of that officer's PAR numbers, and the grid is filled
' with that PAR's property that has no rlsddp_no yet. Rows can be removed with the Remove button
' or picked by property number, and duplicates are refused. The checkboxes act as two groups that
' each keep one box checked, and the police fields are enabled only while Yes is checked. Saving
' validates the form, writes a header with SaveRLSDDP, then makes one SaveItemsRLSDDP call per
' grid row, and resets the form.
Imports MySql.Data.MySqlClient

Public Class frmReportOnLSDDP
    ''' <summary>
    ''' Helper that makes the report number shown on lblRLSDDP and performs both save calls; the
    ''' number is rebuilt on load, on officer selection, on date change and after a save.
    ''' </summary>
    Dim UnserviceablePro As New clsUnserviceableProp
    Public Sub frmReportOnLSDDP_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the form is shown modally the officer list is not filled here, so the caller must
        ' fill the public controls itself; the report number is still made here.
        If Me.Modal = True Then
            lblRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(DTSubmitted.Value, cbAccountable.Text)
        Else
            NormalLoad()
        End If

    End Sub

    Sub NormalLoad()
        ' The number is computed before the officer list is filled, so it uses whatever
        ' cbAccountable.Text holds at that moment.
        lblRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(DTSubmitted.Value, cbAccountable.Text)

        'Accountable Officer List
        Dim strOfficer = "Select distinct from_officer from tbl_transfer"
        ' Each distinct officer that appears as the sender of a transfer becomes a choice; the
        ' list is cleared first so a second call does not duplicate entries.
        Dim dtOfficer = LocalConnect(strOfficer)
        cbAccountable.Items.Clear()
        For Each r As DataRow In dtOfficer.Rows
            Dim strAccountableOfficer = r(0).ToString
            cbAccountable.Items.Add(strAccountableOfficer)
        Next
    End Sub
    Public Sub cbAccountable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbAccountable.SelectedIndexChanged

        'To populate combobox cbPAR
        Dim strPAR = "Select distinct t1.par_no, t1.from_officer from tbl_transfer t1 where t1.from_officer = '" & MySqlHelper.EscapeString(cbAccountable.Text) & "' 
                                    and t1.date = (Select max(t2.date) from tbl_transfer t2 where t2.property_no = t1.property_no)"
        ' Keeps only PARs where this officer sent the latest-dated transfer of the property: for a
        ' property sent first by one officer and later by another, the subquery's max date matches
        ' only the later row, so the first officer no longer sees that PAR through it. The officer
        ' text is escaped before it goes into the literal.
        Dim dtPAR = LocalConnect(strPAR)

        cbPAR.Items.Clear()
        For Each r As DataRow In dtPAR.Rows
            Dim strAccountablePAR = r(0).ToString
            cbPAR.Items.Add(strAccountablePAR)
        Next

        ' The number depends on the officer, so it is rebuilt after each selection.
        lblRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(DTSubmitted.Value, cbAccountable.Text)
    End Sub

    Public Sub cbPAR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPAR.SelectedIndexChanged
        'To populate DGProperty
        Dim strproperty = "select tbl_transfer.property_no, concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc), tbl_transfer.total_cost, 
                                    tbl_transfer.office from tbl_transfer right join tbl_property on tbl_property.property_no = tbl_transfer.property_no and tbl_property.par_no = tbl_transfer.par_no 
                                    where tbl_transfer.par_no = '" & MySqlHelper.EscapeString(cbPAR.Text) & "' and tbl_property.rlsddp_no is null  and not exists (Select tbl_aritems.pro_no from tbl_aritems where tbl_transfer.property_no = tbl_aritems.pro_no and 
                                    tbl_aritems.is_deleted = 0 and tbl_aritems.status = 0)"
        ' Lists property on the chosen PAR that has no rlsddp_no yet and no tbl_aritems row with
        ' is_deleted 0 and status 0. The description comes from MySQL CONCAT, which gives NULL if
        ' any part is NULL, and ToString turns that DBNull into an empty string.
        Dim dtProperty = LocalConnect(strproperty)

        DGProperty.Rows.Clear()
        clmPropertyNo.Items.Clear()
        clmDesc.Items.Clear()
        ' Reset so that an empty result shows the placeholder instead of the previous PAR's
        ' office.
        lblOffice.Text = "Department/Office"

        For Each r As DataRow In dtProperty.Rows
            Dim PropertyNo = r(0).ToString
            Dim Desc = r(1).ToString
            Dim AcqCost = r(2).ToString
            Dim Office = r(3).ToString

            ' Only distinct values are added to the pick lists of the two combo columns.
            If clmPropertyNo.Items.Contains(PropertyNo) Then
            Else
                clmPropertyNo.Items.Add(PropertyNo)
            End If

            If clmDesc.Items.Contains(Desc) Then
            Else
                clmDesc.Items.Add(Desc)
            End If
            ' Overwritten on each row, so the label ends up showing the office of the last
            ' returned row.
            lblOffice.Text = Office

            ' Column 0 gets the Remove text that the click handler acts on; columns 1 to 3 hold
            ' number, description and cost.
            DGProperty.Rows.Add("Remove", PropertyNo, Desc, AcqCost)
        Next
    End Sub
    Public Sub DGProperty_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGProperty.CellContentClick
        ' Only the Remove column acts; header clicks (row -1) and the uncommitted new row are
        ' ignored, since WinForms cannot remove the new row.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 AndAlso Not DGProperty.Rows(e.RowIndex).IsNewRow Then
            DGProperty.Rows.RemoveAt(e.RowIndex)
        Else

        End If
    End Sub
    Public Sub DGProperty_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGProperty.CellEndEdit
        'Data retrieval to control
        If e.ColumnIndex = 1 Then

            Dim strSelected As String
            strSelected = DGProperty.Item(1, e.RowIndex).Value
            ' Mono ends the edit of a pick on the grid's new row before it commits the row, while the
            ' cell still reads empty: the row is filled once the pick is committed.
            If DGProperty.Rows(e.RowIndex).IsNewRow Then
                ' Retries once the current event has finished; the retry runs only if the row has
                ' been committed by then, and otherwise nothing more happens for this edit.
                BeginInvoke(New Action(Sub() If Not DGProperty.Rows(e.RowIndex).IsNewRow Then DGProperty_CellEndEdit(sender, e)))
                Exit Sub
            End If

            ' RowCount - 2 is the last committed row, because the final row is the grid's new row.
            For x As Integer = 0 To DGProperty.RowCount - 2
                ' The edited row is not compared with itself.
                If x = e.RowIndex Then

                Else
                    Dim strTable As String
                    strTable = Convert.ToString(DGProperty.Item(1, x).Value)
                    If strTable = strSelected Then
                        MsgBox("Selected item already exist in the table.", MsgBoxStyle.Information, "Unable to add item.")
                        ' The row is blanked rather than removed, so btnSave refuses to save until
                        ' it is removed or picked again.
                        DGProperty.Item(1, e.RowIndex).Value = ""
                        DGProperty.Item(2, e.RowIndex).Value = ""
                        DGProperty.Item(3, e.RowIndex).Value = ""
                        ' Leaving here also skips the lookup below, which runs only at the last
                        ' index.
                        Exit For
                    End If
                End If

                ' Reached only when no earlier row matched. Example: with rows 0 and 1 committed
                ' and row 1 edited (RowCount 3), x=0 is compared, and x=1 is skipped as the edited
                ' row but also triggers the lookup.
                If x = DGProperty.RowCount - 2 Then
                    Dim strproperty = "select tbl_transfer.property_no, concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc), tbl_transfer.total_cost 
                                    from tbl_transfer right join tbl_property on tbl_property.property_no = tbl_transfer.property_no and tbl_property.par_no = tbl_transfer.par_no 
                                    where tbl_transfer.par_no = '" & MySqlHelper.EscapeString(cbPAR.Text) & "' and tbl_transfer.property_no = '" & MySqlHelper.EscapeString(If(strSelected, "")) & "'"
                    ' This lookup does not filter on rlsddp_no or tbl_aritems; a property number
                    ' with no match leaves the other cells as they were.
                    Dim dtProperty = LocalConnect(strproperty)
                    For Each r As DataRow In dtProperty.Rows
                        Dim Desc = r(1).ToString
                        Dim AcqCost = r(2).ToString

                        DGProperty.Rows(e.RowIndex).Cells(0).Value = "Remove"
                        DGProperty.Rows(e.RowIndex).Cells(1).Value = strSelected
                        DGProperty.Rows(e.RowIndex).Cells(2).Value = Desc
                        DGProperty.Rows(e.RowIndex).Cells(3).Value = AcqCost
                        ' Only the first matching row is used.
                        Exit For

                    Next
                End If
            Next
        Else

        End If

    End Sub
    Public Sub checkboxYes_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxYes.CheckedChanged

    End Sub
    Sub CheckBoxes_CheckedChanged(sender As Object, e As EventArgs) Handles checkboxYes.CheckedChanged, checkboxNo.CheckedChanged, checkboxStolen.CheckedChanged,
        checkboxDestroyed.CheckedChanged, checkboxDamaged.CheckedChanged, checkboxLost.CheckedChanged
        ' Every change disables the police fields, including a status change. They are
        ' enabled again at the end only if Yes is checked, and the text is cleared otherwise.
        txtPolice.Enabled = False
        DTdate.Enabled = False

        ' The static lists keep their contents between calls on this form: asReport holds the
        ' checked box of the Yes/No pair and aslost holds the checked status box, with at most one
        ' entry each when a call finishes.
        Static asReport As New List(Of CheckBox)
        Static aslost As New List(Of CheckBox)

        Dim Report, lost As New CheckBox

        If TypeOf sender Is CheckBox Then
            Report = CType(sender, CheckBox)
        End If
        ' The handler is detached from the sender while this method changes that box's Checked
        ' state, so its own changes do not re-enter it.
        RemoveHandler Report.CheckedChanged, AddressOf CheckBoxes_CheckedChanged
        If Report.Name = "checkboxYes" Or Report.Name = "checkboxNo" Then

            With Report
                ' A box already in the list has just been unchecked by the user, so it is checked
                ' again; the pair can't be left with neither box checked.
                If asReport.Contains(Report) Then
                    .Checked = True
                    AddHandler Report.CheckedChanged, AddressOf CheckBoxes_CheckedChanged
                    If checkboxYes.Checked = True Then
                        txtPolice.Enabled = True
                        DTdate.Enabled = True
                    End If
                    ' Returns before the common code at the end, so the police fields are set
                    ' right here.
                    Exit Sub
                End If
                If CBool(.Checked) = True Then


                    If Report.Name = "checkboxYes" Or Report.Name = "checkboxNo" Then
                        asReport.Add(Report)
                    End If

                    ' Example: Yes is tracked and the user checks No, so the list becomes Yes, No.
                    ' Yes is then unchecked with its handler detached, so this method does not run
                    ' for it, and it is removed, leaving No.
                    If asReport.Count > 1 Then

                        RemoveHandler asReport(0).CheckedChanged, AddressOf CheckBoxes_CheckedChanged
                        asReport(0).Checked = False
                        AddHandler asReport(0).CheckedChanged, AddressOf CheckBoxes_CheckedChanged

                        asReport.RemoveAt(0) ' Remove the Collections item from the list

                    End If
                    'Prevent other checkbox, aside from The current CheckBox From Firing
                    AddHandler Report.CheckedChanged, AddressOf CheckBoxes_CheckedChanged

                End If


            End With

        Else
            If TypeOf sender Is CheckBox Then
                lost = CType(sender, CheckBox)
            End If
            RemoveHandler lost.CheckedChanged, AddressOf CheckBoxes_CheckedChanged
            With lost
                ' Same rule for the four status boxes: unchecking the tracked box re-checks it.
                If aslost.Contains(lost) Then
                    .Checked = True
                    AddHandler lost.CheckedChanged, AddressOf CheckBoxes_CheckedChanged
                    Exit Sub
                End If
                If CBool(.Checked) = True Then


                    aslost.Add(lost)

                    ' Checking a new status clears the previously checked one, in the same way as
                    ' the Yes/No pair.
                    If aslost.Count > 1 Then

                        RemoveHandler aslost(0).CheckedChanged, AddressOf CheckBoxes_CheckedChanged
                        aslost(0).Checked = False
                        AddHandler aslost(0).CheckedChanged, AddressOf CheckBoxes_CheckedChanged
                        aslost.RemoveAt(0)

                    End If
                    'Prevent other checkbox, aside from The current CheckBox From Firing
                    AddHandler lost.CheckedChanged, AddressOf CheckBoxes_CheckedChanged

                End If
            End With
        End If


        ' Runs after a change in either group; the police text is cleared when Yes is not checked,
        ' but the date is left as it is.
        If checkboxYes.Checked = True Then
            txtPolice.Enabled = True
            DTdate.Enabled = True
        Else
            txtPolice.Text = ""
        End If
    End Sub

    Public Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'Checks for empty items at datagridview.
        Dim checkproperty As String
        ' Fewer than two rows means only the new row, so there is nothing to check, and saving
        ' goes on with no items.
        If DGProperty.RowCount < 2 Then

        Else
            For x As Integer = 0 To DGProperty.RowCount - 2
                checkproperty = DGProperty.Item(1, x).Value

                ' Blank cells come from the duplicate handler or from rows added without a pick.
                If checkproperty = "" Or checkproperty Is Nothing Then
                    MsgBox("Cannot save items in the table. Please check for blank row/s and remove it except the last row.",
                           MsgBoxStyle.Exclamation, "Saving Failed")
                    Exit Sub
                End If
            Next
        End If

        'Checks empty textboxes
        ' The police details are required only when police were notified.
        If txtCircum.Text.Trim = "" Or cbAccountable.Text.Trim = "" Or cbPAR.Text.Trim = "" Or (checkboxYes.Checked = True And txtPolice.Text.Trim = "") Then
            MsgBox("Please fill up the form properly. Textboxes with ""***"" must be filled up.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If

        If checkboxDamaged.Checked = False And checkboxDestroyed.Checked = False And checkboxLost.Checked = False And
            checkboxStolen.Checked = False Then

            MsgBox("Please select one Status of Property.", MsgBoxStyle.Information, "Saving Failed")
            Exit Sub
        End If
        Dim tempLsddpno As String = lblRLSDDP.Text
        Dim tempReport As Integer
        ' The police flag is stored as 1 or 0.
        If checkboxYes.Checked = True Then
            tempReport = 1
        Else
            tempReport = 0
        End If
        ' Static keeps the previous save's value, but the status check above ensures that one
        ' branch sets it on every save that gets this far. The checkbox caption itself is what
        ' gets saved.
        Static tempStrStatus As String
        If checkboxDamaged.Checked = True Then
            tempStrStatus = checkboxDamaged.Text
        ElseIf checkboxDestroyed.Checked = True Then
            tempStrStatus = checkboxDestroyed.Text
        ElseIf checkboxStolen.Checked = True Then
            tempStrStatus = checkboxStolen.Text
        ElseIf checkboxLost.Checked = True Then
            tempStrStatus = checkboxLost.Text
        End If

        ' Invariant yyyy-MM-dd keeps the format independent of regional settings. The police date
        ' is sent even when Yes is not checked.
        Dim tempSubmitted As String = DTSubmitted.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        Dim tempDate As String = DTdate.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

        Try
            ' Header first, then one item per committed row, all under the number held in
            ' tempLsddpno before anything is cleared.
            UnserviceablePro.SaveRLSDDP(lblRLSDDP.Text, cbAccountable.Text, lblOffice.Text, cbPAR.Text, tempSubmitted, tempReport, txtPolice.Text, tempDate, txtCircum.Text, tempStrStatus)

            For k = 0 To DGProperty.RowCount - 2

                Dim tempPro As String = DGProperty.Item(1, k).Value
                UnserviceablePro.SaveItemsRLSDDP(tempLsddpno, tempPro)
            Next

            MsgBox("Property status has been updated as unserviceable property.", MsgBoxStyle.Information, "Property Status Updated.")

            txtCircum.Text = ""
            txtPolice.Text = ""
            cbAccountable.Text = ""
            ' Setting this also raises cbPAR_TextChanged, which queries again with an empty PAR
            ' number.
            cbPAR.Text = ""

            DGProperty.Rows.Clear()
            lblOffice.Text = "Department/Office"
            ' Rebuilt with the officer text that is now empty.
            lblRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(DTSubmitted.Value, cbAccountable.Text)

        Catch ex As Exception
            ' Any exception from either save call ends up here, and the form is not cleared, so
            ' the entries are still there to save again.
            MsgBox("An error has occured. Please contact your IT department for assistance", MsgBoxStyle.Exclamation, "Saving Failed.")
        End Try

    End Sub
    Public Sub FilledProperly()

    End Sub
    Public Sub DTSubmitted_ValueChanged(sender As Object, e As EventArgs) Handles DTSubmitted.ValueChanged
        ' The number depends on the submitted date, so a date change rebuilds it.
        lblRLSDDP.Text = UnserviceablePro.StrRLSDDPNo(DTSubmitted.Value, cbAccountable.Text)
    End Sub

    ''' <summary>
    ''' Runs on every text change, including typing and the clear after saving. It clears the grid
    ''' rows and rebuilds the two column pick lists, but adds no rows and leaves lblOffice alone.
    ''' Its query, unlike the one in cbPAR_SelectedIndexChanged, does not exclude property that has
    ''' an active tbl_aritems row.
    ''' </summary>
    Private Sub cbPAR_TextChanged(sender As Object, e As EventArgs) Handles cbPAR.TextChanged
        'To populate DGProperty
        Dim strproperty = "select tbl_transfer.property_no, concat(tbl_property.ppe, ', ', tbl_property.desc, ', ', tbl_property.add_desc), tbl_transfer.total_cost, 
                                    tbl_transfer.office from tbl_transfer right join tbl_property on tbl_property.property_no = tbl_transfer.property_no and tbl_property.par_no = tbl_transfer.par_no 
                                    where tbl_transfer.par_no = '" & MySqlHelper.EscapeString(cbPAR.Text) & "' and tbl_property.rlsddp_no is null"
        Dim dtProperty = LocalConnect(strproperty)
        DGProperty.Rows.Clear()
        clmPropertyNo.Items.Clear()
        clmDesc.Items.Clear()
        For Each r As DataRow In dtProperty.Rows
            Dim PropertyNo = r(0).ToString
            Dim Desc = r(1).ToString
            Dim AcqCost = r(2).ToString
            Dim Office = r(3).ToString

            If clmPropertyNo.Items.Contains(PropertyNo) Then
            Else
                clmPropertyNo.Items.Add(PropertyNo)
            End If

            If clmDesc.Items.Contains(Desc) Then
            Else
                clmDesc.Items.Add(Desc)
            End If
        Next
    End Sub
End Class
