' Stand-in for the MetroSet_UI control library (not served by any registry), written from its
' callers, the frmMainDesign and frmMain designers. Each control is the matching Windows Forms
' control; the style and colour properties the designers set are kept, not painted.
Namespace MetroSet_UI.Controls
    Public Class MetroSetButton
        Inherits Button

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property NormalColor As Color
        Public Property NormalBorderColor As Color
        Public Property NormalTextColor As Color
        Public Property HoverColor As Color
        Public Property HoverBorderColor As Color
        Public Property HoverTextColor As Color
        Public Property PressColor As Color
        Public Property PressBorderColor As Color
        Public Property PressTextColor As Color
        Public Property DisabledBackColor As Color
        Public Property DisabledBorderColor As Color
        Public Property DisabledForeColor As Color
    End Class

    Public Class MetroSetPanel
        Inherits Panel

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property BackgroundColor As Color
        Public Property BorderColor As Color
        Public Property BorderThickness As Integer
    End Class

    Public Class MetroSetLabel
        Inherits Label

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
    End Class

    Public Class MetroSetTextBox
        Inherits TextBox

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property BorderColor As Color
        Public Property HoverColor As Color
        Public Property DisabledBackColor As Color
        Public Property DisabledBorderColor As Color
        Public Property DisabledForeColor As Color
        Public Property Image As Image
        ''' <summary>
        ''' WatermarkText is only stored here, and an empty box shows no placeholder text, whereas
        ''' the library's MetroSet text box draws its watermark while the box is empty.
        ''' </summary>
        Public Property WatermarkText As String

        ' Windows Forms empties the text on Lines = Nothing; Mono's TextBox throws instead.
        Public Shadows Property Lines As String()
            Get
                Return MyBase.Lines
            End Get
            Set(value As String())
                If value Is Nothing Then Text = "" Else MyBase.Lines = value
            End Set
        End Property
    End Class

    Public Class MetroSetComboBox
        Inherits ComboBox

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property BackgroundColor As Color
        Public Property BorderColor As Color
        Public Property ArrowColor As Color
        Public Property SelectedItemBackColor As Color
        Public Property SelectedItemForeColor As Color
        Public Property DisabledBackColor As Color
        Public Property DisabledBorderColor As Color
        Public Property DisabledForeColor As Color

        ' The designer sets BackColor to Transparent, which a plain ComboBox refuses (Mono's hands it
        ' on to its inner TextBox, which throws): the list keeps its own background then.
        Public Shadows Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                If value.A = 255 OrElse value.IsEmpty Then MyBase.BackColor = value
            End Set
        End Property

        ' The designer sets DrawMode OwnerDrawFixed, so the items are drawn here or not at all.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim fore = e.ForeColor
                If (e.State And DrawItemState.Selected) <> 0 AndAlso Not SelectedItemBackColor.IsEmpty Then
                    Using back As New SolidBrush(SelectedItemBackColor)
                        e.Graphics.FillRectangle(back, e.Bounds)
                    End Using
                    If Not SelectedItemForeColor.IsEmpty Then fore = SelectedItemForeColor
                End If
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, fore,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class MetroSetTabControl
        Inherits TabControl

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property TabStyle As MetroSet_UI.Enums.TabStyle
        Public Property Speed As Integer
        ''' <summary>
        ''' Speed and UseAnimation are only stored here, so tabs change at once, without the
        ''' library's sliding tab animation.
        ''' </summary>
        Public Property UseAnimation As Boolean
    End Class

    ' Minimise, maximise/restore and close buttons, side by side in three equal parts.
    Public Class MetroSetControlBox
        Inherits Control

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property MinimizeBox As Boolean = True
        Public Property MaximizeBox As Boolean = True
        Public Property MinimizeNormalForeColor As Color = Color.Gray
        ''' <summary>
        ''' The hover colours are stored but never drawn: OnPaint uses only the normal or disabled
        ''' colours, so a hovered button looks the same, unlike the library's control box, which
        ''' paints it in its hover colours.
        ''' </summary>
        Public Property MinimizeHoverForeColor As Color
        Public Property MinimizeHoverBackColor As Color
        Public Property MaximizeNormalForeColor As Color = Color.Gray
        Public Property MaximizeHoverForeColor As Color
        Public Property MaximizeHoverBackColor As Color
        Public Property CloseNormalForeColor As Color = Color.Gray
        Public Property CloseHoverForeColor As Color
        Public Property CloseHoverBackColor As Color
        Public Property DisabledForeColor As Color = Color.DimGray

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w = Width \ 3, s = Math.Max(2, Math.Min(w, Height) \ 3)
            Dim glyph = Function(part As Integer) New Rectangle(part * w + (w - s) \ 2, (Height - s) \ 2, s, s)
            Using minPen As New Pen(If(MinimizeBox, MinimizeNormalForeColor, DisabledForeColor)),
                  maxPen As New Pen(If(MaximizeBox, MaximizeNormalForeColor, DisabledForeColor)),
                  closePen As New Pen(CloseNormalForeColor)
                Dim r = glyph(0)
                e.Graphics.DrawLine(minPen, r.Left, r.Bottom, r.Right, r.Bottom)
                e.Graphics.DrawRectangle(maxPen, glyph(1))
                r = glyph(2)
                e.Graphics.DrawLine(closePen, r.Left, r.Top, r.Right, r.Bottom)
                e.Graphics.DrawLine(closePen, r.Left, r.Bottom, r.Right, r.Top)
            End Using
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim form = FindForm()
            If form Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            Select Case Math.Min(2, e.X * 3 \ Math.Max(1, Width))
                Case 0
                    If MinimizeBox Then form.WindowState = FormWindowState.Minimized
                Case 1
                    If MaximizeBox Then form.WindowState = If(form.WindowState = FormWindowState.Maximized, FormWindowState.Normal, FormWindowState.Maximized)
                Case Else
                    form.Close()
            End Select
        End Sub
    End Class
End Namespace

Namespace MetroSet_UI.Child
    Public Class MetroSetTabPage
        Inherits TabPage

        Public Property Style As MetroSet_UI.Design.Style
        Public Property StyleManager As StyleManager
        Public Property ThemeAuthor As String
        Public Property ThemeName As String
        Public Property BaseColor As Color

        ' Mono's TabPage reads its tab control's ImageList without checking that there is one.
        Public Shadows Property ImageKey As String
            Get
                Return MyBase.ImageKey
            End Get
            Set(value As String)
                Dim tabs = TryCast(Parent, TabControl)
                If tabs Is Nothing OrElse tabs.ImageList IsNot Nothing Then MyBase.ImageKey = value
            End Set
        End Property
    End Class
End Namespace
