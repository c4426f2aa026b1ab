' Stand-in for DevComponents DotNetBar: the style data its controls and items hold.
Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' A colour given as such or as a part of the colour scheme; only a set Color is drawn.
    ''' </summary>
    Public Class StyleColor
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ElementStyle
        Public Property Alignment As StringAlignment
        Public Property BackColor1 As New StyleColor
        Public Property BackColor2 As New StyleColor
        Public Property Border As eBorderType
        Public Property BorderColor As New StyleColor
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property ForeColor As New StyleColor
        Public Property GradientAngle As Integer
    End Class

    Friend Module Display
        ''' <summary>
        ''' A Symbol is a code point of the Material icon font: it is shown as that character in that font
        ''' (Debian's fonts-material-design-icons-iconfont; without it the character shows as a box).
        ''' </summary>
        Friend ReadOnly SymbolFont As New Font("Material Icons", 12)

        Friend Function LayoutStyle(orientation As eOrientation) As ToolStripLayoutStyle
            Return If(orientation = eOrientation.Vertical, ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
        End Function
    End Module
End Namespace
