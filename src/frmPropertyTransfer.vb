Public Class frmPropertyTransfer
    Public StrProNoTransfer As String
End Class
