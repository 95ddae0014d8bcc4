Imports System.Configuration
Imports MySql.Data.MySqlClient

Public Class clsUsers

    Function DisplayUsers() As DataTable
        Return LocalConnect("Select user_name, user_created_at, user_password, user_roles from tbl_users")
    End Function

    ''' <summary>
    ''' Passwords are stored as the Base64 text of their UTF-8 bytes. AddUser, ChangePassword and
    ''' UserRole all pass through here, so a stored value and a typed password match only when both
    ''' are encoded this same way.
    ''' </summary>
    Function base64Encode(StrPlain As String) As String
        Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(StrPlain))
    End Function

    ''' <summary>
    ''' Reverses base64Encode. FromBase64String throws a FormatException on text that is not valid
    ''' Base64.
    ''' </summary>
    Function base64Decode(StrEncoded As String) As String
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(StrEncoded))
    End Function

    'role of the account that matches the user name and password, "" when none does
    Function UserRole(StrUserName As String, StrPass As String) As String
        ' In MySQL, binary makes the user name compare byte for byte, so letter case must match.
        ' The password is compared in its encoded form.
        Dim dt As DataTable = LocalConnect("Select user_roles from tbl_users where binary user_name = @p0 and user_password = @p1", StrUserName, base64Encode(StrPass))
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' The row is removed outright rather than flagged, and nothing is shown when the prompt is
    ''' answered No.
    ''' </summary>
    Sub DeleteUser(StrUserName As String)
        If MsgBox("Are you sure to delete the selected user?", vbCritical + vbYesNo + vbQuestion, "Delete Record") = vbYes Then
            EditDatabase("Delete from tbl_users where user_name = @p0", StrUserName)
            MsgBox("Record sucessfully deleted.", MsgBoxStyle.Information, "Info. Deleted")
        End If
    End Sub

    Function UserExists(StrUserName As String) As Boolean
        Return LocalConnect("Select user_name from tbl_users where user_name = @p0", StrUserName).Rows.Count > 0
    End Function

    Sub AddUser(StrUserName As String, StrPass As String, StrRole As String)
        EditDatabase("Insert into tbl_users (user_name, user_password, user_roles) Values (@p0, @p1, @p2)", StrUserName, base64Encode(StrPass), StrRole)
    End Sub

    Sub ChangePassword(StrUserName As String, StrPass As String)
        EditDatabase("Update tbl_users set user_password = @p0 where user_name = @p1", base64Encode(StrPass), StrUserName)
    End Sub

    'fills frmServer's boxes from the saved connection strings
    Sub DisplayServerSettings()
        ' Reads the executable's own config file. The keys localconn, onlineconn and campus must
        ' exist: a missing key leaves Settings(key) as Nothing, and .Value then throws.
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
        ' MySqlConnectionStringBuilder splits each stored connection string into server, database,
        ' user and password for the boxes.
        Dim local As New MySqlConnectionStringBuilder(config.AppSettings.Settings("localconn").Value)
        Dim online As New MySqlConnectionStringBuilder(config.AppSettings.Settings("onlineconn").Value)
        ' The values go into the default frmServer instance, so that is the instance the caller
        ' has to show.
        With frmServer
            .txtServerName.Text = local.Server
            .txtDB.Text = local.Database
            .txtUser.Text = local.UserID
            .txtPass.Text = local.Password
            .txtServerMain.Text = online.Server
            .txtDBMain.Text = online.Database
            .txtUNMain.Text = online.UserID
            .txtPWMain.Text = online.Password
            .txtCampus.Text = config.AppSettings.Settings("campus").Value
        End With
    End Sub
End Class
