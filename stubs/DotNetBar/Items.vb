' Stand-in for the form-controls library, written from this program's callers: the items a shell holds.
' Items are plain objects; MetroShell shows them.
Namespace DevComponents.DotNetBar

    Public Class BaseItem
        Public Property Name As String
        Public Property Text As String
        Public Property Checked As Boolean
        Public Property BeginGroup As Boolean
        Public Property ItemAlignment As eItemAlignment
        Public Property NotificationMarkColor As Color
        ' Kept, not shown.
        Public ReadOnly Property SubItems As New List(Of BaseItem)
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    Public Class QatCustomizeItem
        Inherits BaseItem
    End Class

    Public Class MicroChartItem
        Inherits BaseItem
    End Class

End Namespace
