Public Class frmNewSupplier
End Class
