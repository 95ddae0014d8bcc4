' Stand-in for the MetroSet_UI control library (not served by any registry), written from its
' callers, the frmMainDesign and frmMain designers: the style enums and the StyleManager component
' they set. It keeps what the designers give it; it applies no theme.
Namespace MetroSet_UI.Design
    Public Enum Style
        Light
    End Enum
End Namespace

Namespace MetroSet_UI.Enums
    Public Enum TabStyle
        Style1
    End Enum
End Namespace

Namespace MetroSet_UI
    Public Class StyleManager
        Inherits Component

        Public Property Style As Design.Style
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property CustomTheme As String
        Public Property MetroForm As Forms.MetroSetForm
    End Class
End Namespace
