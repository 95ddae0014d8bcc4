Public Class frmEmployee
End Class
