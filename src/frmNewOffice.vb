Public Class frmNewOffice
End Class
