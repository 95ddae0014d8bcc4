' Fills an issuance form for one existing property record and records who receives it. On load it
' copies the matching undeleted tbl_property row into the fields and fills CBIssuedTo from the
' employee list, keeping an id-to-name dictionary. Saving maps the chosen name back to its id and
' passes it, with the signed-in username, office and fund, to UpdateIssuedEMP. txtPropertyNo must
' already hold a value when the form loads, because the lookup runs only then.
Imports MySql.Data.MySqlClient
Imports MaterialSkin

Public Class frmIssueOldInventory

    Public StrProNoIssued As String
    Dim ClsEmp As New clsEmployee
    Dim ClsProperty As New clsProperty
    ''' <summary>
    ''' Maps employee id to display name, since the combo box holds only names and this is the way
    ''' back to an id.
    ''' </summary>
    Private employeeDictionary As New Dictionary(Of Integer, String)()
    Private selectedEmployeeId As Integer
    Private Sub frmIssueOldInventory_Load(sender As Object, e As EventArgs) Handles Me.Load
        CBProperty.Enabled = True
        CBDesc.Enabled = True
        txtAddDesc.Enabled = True
        txtUnit.Enabled = True
        txtEntity.Enabled = True
        cbSupplier.Enabled = True
        DTAcquired.Enabled = True

        ' Columns are read below by position, so this order fixes the indexes, e.g. 0 is ppe, 4 is
        ' date_acq and 9 is fund_cluster. If no row matches, the fields keep their current values.
        Dim DTIssued = LocalConnect("Select ppe, tbl_property.desc, add_desc, unit, date_acq, qty, amount, pro_type, stock_no, fund_cluster
                                                         from tbl_property where property_no = '" & MySqlHelper.EscapeString(txtPropertyNo.Text) & "' and is_deleted = 0")
        ' If several rows match, each one overwrites the fields, so the last row returned wins.
        For Each rowData As DataRow In DTIssued.Rows
            CBDesc.Text = rowData.Item(1).ToString()
            txtAddDesc.Text = rowData.Item(2).ToString()
            txtUnit.Text = rowData.Item(3).ToString()
            ' The entity is a fixed name rather than a value taken from the row.
            txtEntity.Text = "RIVERBEND PUBLIC COLLEGE"
            DTAcquired.Value = rowData.Item(4)
            txtQuantity.Text = rowData.Item(5).ToString()
            txtAmount.Text = rowData.Item(6).ToString()
            CBProperty.Text = rowData.Item(0).ToString()
            txtFund.Text = rowData.Item(9).ToString()
        Next

        For Each row As DataRow In ClsEmp.EmployeeList().Rows
            Dim employeeId As Integer = Convert.ToInt32(row("id"))
            Dim employeeName As String = row("emp_name").ToString()

            ' Avoid adding duplicate employees
            If Not employeeDictionary.ContainsKey(employeeId) Then
                CBIssuedTo.Items.Add(employeeName) ' Add employee name to ComboBox
                CBIssuedTo.AutoCompleteCustomSource.Add(employeeName) ' Add employee name for autocomplete
                employeeDictionary.Add(employeeId, employeeName) ' Store employee ID and name in the dictionary
            End If
        Next
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim strIssuedby As String = frmMain.lblUsername.Text
        Dim strIssuedTo As String = If(CBIssuedTo.SelectedItem IsNot Nothing, CBIssuedTo.SelectedItem.ToString(), "")
        ' When no name matches, such as an empty selection "", FirstOrDefault returns a default
        ' pair whose Key is 0, so 0 means no employee was chosen.
        Dim selectedEmployeeId As Integer = employeeDictionary.FirstOrDefault(Function(pair) pair.Value = strIssuedTo).Key

        If selectedEmployeeId <> 0 Then
            Try
                ClsProperty.UpdateIssuedEMP(txtPropertyNo.Text.Trim, CStr(selectedEmployeeId), strIssuedby, CBOffice.Text.Trim, txtFund.Text.Trim)
                MsgBox("Property Details successfully updated.")
            Catch ex As Exception
                MessageBox.Show("Property Details could not be updated: " & ex.Message)

            End Try
        Else
            MessageBox.Show("Please select an employee.")
        End If


    End Sub

    Private Sub CBIssuedTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBIssuedTo.SelectedIndexChanged
        If CBIssuedTo.SelectedIndex <> -1 Then
            Dim strSelectedEmp As String = CBIssuedTo.SelectedItem.ToString()
            selectedEmployeeId = employeeDictionary.FirstOrDefault(Function(pair) pair.Value = strSelectedEmp).Key
        End If
    End Sub
End Class
