' Stand-in for the Windows Forms chart control, written from this program's callers.
' This file holds the chart's parts: areas, axes, titles, series, points and the enums.

Namespace System.Windows.Forms.DataVisualization.Charting

    ' Zero is left unnamed in these enums, so a property that no caller sets means "none".
    Public Enum MarkerStyle
        None = 0
        Diamond = 1
    End Enum
    Public Enum GradientStyle
        TopBottom = 1
    End Enum
    Public Enum ChartDashStyle
        Solid = 1
        DashDot = 2
    End Enum
    Public Enum SeriesChartType
        Line = 1
    End Enum
    Public Enum ChartValueType
        DateTime = 1
    End Enum
    Public Enum LabelOutsidePlotAreaStyle
        Yes = 1
    End Enum
    Public Enum LabelAlignmentStyles
        Right = 1
    End Enum

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public Property BorderColor As Color
        Public Property BorderWidth As Integer = 1
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
        ' Zero or less means automatic, and so does NaN for Minimum and Maximum.
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property TitleForeColor As Color = Color.Black
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Gray
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
        Public Property Angle As Integer
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As Font
    End Class

    ''' <summary>
    ''' Has no members here, unlike the library's strip line, which carries its interval, offset,
    ''' width and colours.
    ''' </summary>
    Public Class StripLine
    End Class

    Public Class Series
        Private style As MarkerStyle
        Friend Owner As Control
        Public Property Name As String = ""
        Public ReadOnly Property Points As New DataPointCollection With {.Series = Me}
        ''' <summary>
        ''' Defaults to black here; in the library an unset series colour is empty and the chart's
        ''' palette picks one.
        ''' </summary>
        Public Property Color As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property BorderColor As Color
        Public Property MarkerSize As Integer = 5
        Public Property MarkerBorderColor As Color
        Public Property MarkerBorderWidth As Integer = 1
        Public Property MarkerColor As Color
        Public Property LabelForeColor As Color = Color.Black
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
        ''' <summary>
        ''' Defaults to Line here, while the library's series default to columns.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property XValueType As ChartValueType
        Public Property IsXValueIndexed As Boolean
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle

        ' Repaints, so that markers switched on while no points arrive still show.
        Public Property MarkerStyle As MarkerStyle
            Get
                Return style
            End Get
            Set(value As MarkerStyle)
                style = value
                Owner?.Invalidate()
            End Set
        End Property
    End Class

    Public Class SmartLabelStyle
        ''' <summary>
        ''' Defaults to False here, while in the library smart labels start enabled.
        ''' </summary>
        Public Property Enabled As Boolean
        Public Property AllowOutsidePlotArea As LabelOutsidePlotAreaStyle
        Public Property IsMarkerOverlappingAllowed As Boolean
        Public Property MovingDirection As LabelAlignmentStyles
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property ToolTip As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelBackColor As Color
        Public Property LabelBorderColor As Color
    End Class

    Public Class DataPointCollection
        Friend ReadOnly List As New List(Of DataPoint)
        Friend Series As Series

        Friend Sub New()
        End Sub

        ' A Date is kept as its OLE Automation date, any other value as a Double.
        Public Function AddXY(xValue As Object, ParamArray yValues As Object()) As Integer
            List.Add(New DataPoint With {.XValue = ToDouble(xValue), .YValues = yValues.Select(ToDouble).ToArray()})
            Series.Owner?.Invalidate()
            Return List.Count - 1
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As DataPoint
            Get
                Return List(index)
            End Get
        End Property

        Private Shared ReadOnly ToDouble As Func(Of Object, Double) = Function(v) If(TypeOf v Is Date, CDate(v).ToOADate(), CDbl(v))
    End Class

End Namespace
