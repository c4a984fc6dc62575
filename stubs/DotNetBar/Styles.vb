' Stand-in for the form-controls library, written from this program's callers: the enums and style
' objects the program's designers set. Every setting here only decorates and is kept, changing nothing.
Namespace DevComponents.DotNetBar

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eImagePosition
        Right
    End Enum

    Public Enum eButtonColor
        BlueOrb
    End Enum

    Public Enum eDotNetBarStyle
        Metro
        StyleManagerControlled
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    ' 0, the default, is the near (left) side.
    Public Enum eItemAlignment
        Far = 1
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eColorSchemePart
        PanelBorder
        PanelText
    End Enum

    ' The BackgroundStyle of labels and of the shell, and the styles of a tab panel.
    Public Class ItemStyle
        Public Property CornerType As eCornerType
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderColor As Color
        Public Property TextColor As Color
    End Class

    ' A panel's Style.
    Public Class PanelStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ColorPart
        Public Property Border As eBorderType
        Public ReadOnly Property BorderColor As New ColorPart
        Public ReadOnly Property ForeColor As New ColorPart
        Public Property GradientAngle As Integer
    End Class

    ' A colour given either directly or as a part of the colour scheme.
    Public Class ColorPart
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ' A button's Shape.
    Public Class RoundRectangleShapeDescriptor
    End Class

End Namespace
