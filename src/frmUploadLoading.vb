''' <summary>
''' Declares the form frmUploadLoading; this class body adds no members.
''' </summary>
Public Class frmUploadLoading
End Class
