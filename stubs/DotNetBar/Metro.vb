' Stand-in for the form-controls library, written from this program's callers: the shell with its row
' of tabs. The shell shows its Items as clickable tabs; its other settings only decorate.
Namespace DevComponents.DotNetBar.Metro

    ' Shows each item's Text, less its markup tags and & mnemonic, as a tab; items aligned Far sit at the
    ' right. A left click on a MetroTabItem's tab raises that item's Click.
    Public Class MetroShell
        Inherits Control

        Private Const Flags = TextFormatFlags.HidePrefix Or TextFormatFlags.HorizontalCenter Or
            TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine

        Public ReadOnly Property BackgroundStyle As New ItemStyle
        Public Property HelpButtonText As String
        Public ReadOnly Property Items As New List(Of BaseItem)
        Public Property KeyTipsFont As Font
        ' Kept, not shown.
        Public ReadOnly Property QuickToolbarItems As New List(Of BaseItem)
        Public ReadOnly Property SystemText As New ShellSystemText
        ' The tabs' font; the control's Font where not set.
        Public Property TabStripFont As Font

        Public Sub New()
            ResizeRedraw = True
        End Sub

        Private Function TabFont() As Font
            Return If(TabStripFont, Font)
        End Function

        Private Shared Function Caption(item As BaseItem) As String
            Return System.Text.RegularExpressions.Regex.Replace(If(item.Text, ""), "<[^>]*>", "")
        End Function

        ' The tab of each item, in the order of Items.
        Private Function TabRects() As Rectangle()
            Dim rects(Items.Count - 1) As Rectangle
            Dim left = 0
            Dim right = ClientSize.Width
            For i = 0 To Items.Count - 1
                Dim w = TextRenderer.MeasureText(Caption(Items(i)), TabFont, New Size(), Flags).Width + 16
                If Items(i).ItemAlignment = eItemAlignment.Far Then
                    right -= w
                    rects(i) = New Rectangle(right, 0, w, ClientSize.Height)
                Else
                    rects(i) = New Rectangle(left, 0, w, ClientSize.Height)
                    left += w
                End If
            Next
            Return rects
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim rects = TabRects()
            For i = 0 To Items.Count - 1
                TextRenderer.DrawText(e.Graphics, Caption(Items(i)), TabFont, rects(i), ForeColor, Flags)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim rects = TabRects()
            For i = 0 To Items.Count - 1
                Dim tab = TryCast(Items(i), MetroTabItem)
                If tab IsNot Nothing AndAlso rects(i).Contains(e.Location) Then tab.PerformClick()
            Next
        End Sub
    End Class

    Public Class MetroTabItem
        Inherits BaseItem

        Public Event Click As EventHandler

        ' Kept, not shown.
        Public Property Panel As MetroTabPanel

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class MetroTabPanel
        Inherits Panel

        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public ReadOnly Property Style As New ItemStyle
        Public ReadOnly Property StyleMouseDown As New ItemStyle
        Public ReadOnly Property StyleMouseOver As New ItemStyle
    End Class

    ' The shell's SystemText: texts of menus and dialogs that the stand-in never shows.
    Public Class ShellSystemText
        Public Property MaximizeRibbonText As String
        Public Property MinimizeRibbonText As String
        Public Property QatAddItemText As String
        Public Property QatCustomizeMenuLabel As String
        Public Property QatCustomizeText As String
        Public Property QatDialogAddButton As String
        Public Property QatDialogCancelButton As String
        Public Property QatDialogCaption As String
        Public Property QatDialogCategoriesLabel As String
        Public Property QatDialogOkButton As String
        Public Property QatDialogPlacementCheckbox As String
        Public Property QatDialogRemoveButton As String
        Public Property QatPlaceAboveRibbonText As String
        Public Property QatPlaceBelowRibbonText As String
        Public Property QatRemoveItemText As String
    End Class

End Namespace
