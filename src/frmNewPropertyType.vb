Public Class frmNewPropertyType
    Public StrOrigCode As String
End Class
