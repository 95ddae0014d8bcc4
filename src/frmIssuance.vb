Public Class frmIssuance
End Class
