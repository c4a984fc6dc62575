' Stand-in for the form-controls library, written from this program's callers: label, button,
' panel and grid. Each is the matching Windows Forms control; the extra settings only decorate unless said.
Namespace DevComponents.DotNetBar

    ' A label that draws its Image at the right and its Text beside it, aligned by TextAlignment.
    Public Class LabelX
        Inherits Label

        Private _textAlignment As StringAlignment

        Public ReadOnly Property BackgroundStyle As New ItemStyle
        Public Property ImagePosition As eImagePosition
        Public Property WordWrap As Boolean

        ' The text's horizontal alignment; the text is centred vertically.
        Public Property TextAlignment As StringAlignment
            Get
                Return _textAlignment
            End Get
            Set(value As StringAlignment)
                _textAlignment = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r = ClientRectangle
            If Image IsNot Nothing Then
                ' Right is the only ImagePosition; the image is scaled down to the label's height if taller.
                Dim h = Math.Min(Image.Height, r.Height)
                Dim w = Image.Width * h \ Image.Height
                e.Graphics.DrawImage(Image, r.Right - w, r.Top + (r.Height - h) \ 2, w, h)
                r.Width -= w
            End If
            Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak
            If TextAlignment = StringAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
            If TextAlignment = StringAlignment.Far Then flags = flags Or TextFormatFlags.Right
            TextRenderer.DrawText(e.Graphics, Text, Font, r, ForeColor, flags)
        End Sub
    End Class

    ' A button whose TextColor is its ForeColor.
    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        Public Property ImageFixedSize As Size
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Style As eDotNetBarStyle

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property
    End Class

    Public Class PanelEx
        Inherits Panel

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New PanelStyle
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class DataGridViewX
        Inherits DataGridView
    End Class

End Namespace
