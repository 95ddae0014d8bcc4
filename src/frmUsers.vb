''' <summary>
''' Lists user accounts in the DGUsers grid and allows adding, editing and deleting them based on
''' the signed-in role read from frmMain. On load and after each change, the grid is rebuilt from
''' Users.DisplayUsers, with each stored password decoded by base64Decode and the columns put in the
''' order name, created date, password, role. Password cells are displayed as runs of the mask
''' character, while the row's Tag holds the real text, which the editing handler puts back into the
''' editor. New accounts and password changes go through the modal frmAddUsers dialog, after which
''' the grid is reloaded; deletion goes straight through Users.DeleteUser.
''' </summary>
Public Class frmUsers

  ''' <summary>
  ''' Mask character, repeated once for each password character; inside the reload loops a local pwd
  ''' shadows this field.
  ''' </summary>
  Private pwd As Char = "*"
  Private Users As New clsUsers
    
  Private Sub frmUsers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Set the tooltips
    ToolTip1.SetToolTip(btnClose, "Close form.")
    ToolTip1.SetToolTip(btnDelete, "Delete selected form.")
    ToolTip1.SetToolTip(btnEdit, "Edit selected form.")
    ToolTip1.SetToolTip(btnNew, "Add new record.")
    
    ' Display all users.
    DGUsers.Rows.Clear()
    ' Source rows hold name, creation time, encoded password and role; the grid receives them in a
    ' different order, so grid cell 3 is the role and cell 0 the name.
    For Each row As DataRow In Users.DisplayUsers.Rows
      Dim name = row(0).ToString
      Dim pwd = Users.base64Decode(row(2).ToString)
      Dim createdAt = row(1).ToString
      Dim role = row(3).ToString


      DGUsers.Rows.Add(name, createdAt, pwd, role)

    Next
  End Sub


  ' Handles the UI changes when displaying masked passwords.
  Private Sub dgv_PwdFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DGUsers.CellFormatting
    ' Every signed-in role sees the passwords masked; the row's Tag keeps the real one for editing.
    If DGUsers.Columns(e.ColumnIndex).DataPropertyName = "user_password" And e.Value <> Nothing Then
      ' Keep the unmasked value on the row before the displayed value is replaced; for example, a
      ' 6-character password is shown as six mask characters.
      DGUsers.Rows(e.RowIndex).Tag = e.Value
      e.Value = New String(pwd, e.Value.ToString().Length)
    Else
      ' Cells outside the password column clear the Tag, so it holds a value only right after that
      ' row's password cell was formatted.
      DGUsers.Rows(e.RowIndex).Tag = Nothing
    End If
  End Sub


  ' Handles masked passwords when editing.
  Private Sub dgv_PwdEditing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGUsers.EditingControlShowing
    ' Swap the masked text for the stored one so the editor opens on the actual password.
    If DGUsers.CurrentRow.Tag <> Nothing Then
      e.Control.Text = DGUsers.CurrentRow.Tag.ToString()
    End If
  End Sub

  ' Handles closing of form.
  Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  
  Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
    ' n is the index of the role label's last character, and Remove(n, 1) drops only that
    ' character, so a 14-character label yields its first 13 characters; an empty label gives -1
    ' and Remove throws.
    Dim n As Integer = Val(frmMain.TSRole.Text.Count - 1)
    Dim role As String = frmMain.TSRole.Text.Remove(n, 1)

    ' Only this role may add users; the dialog is first reset to an empty, editable add form.
    If role = "Administrator" Then
      frmAddUsers.txtUsername.Enabled = True
      frmAddUsers.CBRole.Enabled = True


      frmAddUsers.txtPass.Text = ""
      frmAddUsers.txtRetype.Text = ""
      frmAddUsers.txtUsername.Text = ""
      
      frmAddUsers.Text = "Add New User"
      frmAddUsers.lblPass.Text = "Password"

      ' ShowDialog blocks until the dialog closes, so the reload below picks up whatever it saved.
      frmAddUsers.ShowDialog()
      
      DGUsers.Rows.Clear()
      For Each row As DataRow In Users.DisplayUsers.Rows
        Dim name As String = row(0).ToString
        Dim pwd As String = Users.base64Decode(row(2).ToString)
        Dim createdAt As String = row(1).ToString
        Dim role1 As String = row(3).ToString

        DGUsers.Rows.Add(name, createdAt, pwd, role1)

      Next
    Else
      MsgBox("Insufficient administrative privileges. Contact your IT staff.", MsgBoxStyle.Information, "Unable to Add New User.")
    End If
    
  End Sub

  
  Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
    Try
      Dim n As Integer = Val(frmMain.TSRole.Text.Count - 1)
      ' Remove(n) drops everything from the last character onward, the same result as Remove(n, 1)
      ' in the other handlers.
      Dim role As String = frmMain.TSRole.Text.Remove(n)

      ' With no selected row this throws, and the Catch below shows the message.
      Dim user As String = DGUsers.SelectedRows(0).Cells(0).Value

      If role = "Administrator" Then
        ' An administrator changes the selected account's password, so the dialog gets that
        ' account's role rather than their own.
        role = DGUsers.SelectedRows(0).Cells(3).Value

        frmAddUsers.txtUsername.Enabled = False
        frmAddUsers.CBRole.Enabled = False

        frmAddUsers.txtUsername.Text = user
        frmAddUsers.CBRole.Text = role
        frmAddUsers.Text = "Change Password"
        frmAddUsers.lblRetype.Text = "New Password"
        frmAddUsers.ShowDialog()
        
        ' Refresh DGV
        DGUsers.Rows.Clear()
        For Each row As DataRow In Users.DisplayUsers.Rows
          Dim name As String = row(0).ToString
          Dim pwd As String = Users.base64Decode(row(2).ToString)
          Dim createdAt As String = row(1).ToString
          Dim role1 As String = row(3).ToString

          DGUsers.Rows.Add(name, createdAt, pwd, role1)

        Next

      ElseIf user = frmMain.lblUsername.Text Then
        frmAddUsers.txtUsername.Enabled = False
        frmAddUsers.CBRole.Enabled = False

        frmAddUsers.txtUsername.Text = frmMain.lblUsername.Text
        frmAddUsers.CBRole.Text = role
        frmAddUsers.Text = "Change Password"
        frmAddUsers.lblRetype.Text = "New Password"
        frmAddUsers.ShowDialog()
        
        ' Refresh DGV
        DGUsers.Rows.Clear()
        For Each row As DataRow In Users.DisplayUsers.Rows
          Dim name As String = row(0).ToString
          Dim pwd As String = Users.base64Decode(row(2).ToString)
          Dim createdAt As String = row(1).ToString
          Dim role1 As String = row(3).ToString

          DGUsers.Rows.Add(name, createdAt, pwd, role1)

        Next
      Else
        MsgBox("Insufficient administrative privileges. You can only edit your own account.", MsgBoxStyle.Information, "Unable to Edit Selected User.")
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to Edit Selected User.")
    End Try
    
  End Sub
  

  Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
    Dim n As Integer = Val(frmMain.TSRole.Text.Count - 1)
    Dim role As String = frmMain.TSRole.Text.Remove(n, 1)
    ' Role of the grid's current row, checked so that no administrator account is deleted from
    ' this form.
    Dim role2 As String = CStr(DGUsers.CurrentRow.Cells(3).Value)

    If role = "Administrator" Then
      If role2 = "Administrator" Then
        MsgBox("Unable to delete administrator account. Please contact your IT department.", MsgBoxStyle.Information, "Delete Failed")
      Else
        Dim user As String = DGUsers.CurrentRow.Cells(0).Value
        ' Deletes by the name in the grid's first cell, then reloads so the removed row
        ' disappears.
        Users.DeleteUser(user)

        ' Refresh datagrid
        DGUsers.Rows.Clear()
        For Each row As DataRow In Users.DisplayUsers.Rows
          Dim name As String = row(0).ToString
          Dim pwd As String = Users.base64Decode(row(2).ToString)
          Dim createdAt As String = row(1).ToString
          Dim role1 As String = row(3).ToString

          DGUsers.Rows.Add(name, createdAt, pwd, role1)

        Next

      End If
      

    Else
      MsgBox("Insufficient administrative privileges. Contact your IT staff.", MsgBoxStyle.Information, "Unable to Delete User.")
    End If
  End Sub

  Private Sub DGUsers_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGUsers.CellContentClick

  End Sub
End Class
