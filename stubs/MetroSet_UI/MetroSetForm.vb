' Stand-in for the MetroSet_UI control library (not served by any registry), written from its
' caller frmMainDesign: a plain Windows Forms form (own title bar and border, no theme) that
' keeps the StyleManager its designer gives it.
Namespace MetroSet_UI.Forms
    Public Class MetroSetForm
        Inherits Form

        Public Property StyleManager As StyleManager
    End Class
End Namespace
