Public Class frmAddUsers
End Class
