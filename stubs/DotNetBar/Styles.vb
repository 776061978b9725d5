' Stand-in for the DevComponents DotNetBar style sub-objects reached by designer property paths (ElementStyle,
' ItemStyle with its colour entries, InputButtonSettings, MonthCalendarItem). They only hold the assigned values;
' PanelEx/ExpandablePanel/GroupPanel read a few of them when painting.

Namespace DevComponents.DotNetBar

    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property BorderTopWidth As Integer
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextColorSchemePart As eColorSchemePart
        Public Property TextLineAlignment As eStyleTextAlignment
    End Class

    ' One colour entry of an ItemStyle: an explicit Color or a colour-scheme part.
    Public Class ItemStyleColor
        Public Property Color As System.Drawing.Color = System.Drawing.Color.Empty
        ''' <summary>
        ''' ColorSchemePart is never turned into a colour here, so an entry set only through it
        ''' paints nothing or falls back to a default; in DotNetBar, the part takes its colour from
        ''' the active scheme.
        ''' </summary>
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public ReadOnly Property BackColor1 As New ItemStyleColor()
        Public ReadOnly Property BackColor2 As New ItemStyleColor()
        Public ReadOnly Property BorderColor As New ItemStyleColor()
        Public ReadOnly Property ForeColor As New ItemStyleColor()
        Public Property Border As eBorderType
        Public Property Font As Font
        Public Property GradientAngle As Integer
        Public Property MarginLeft As Integer
    End Class

    Public Class InputButtonSettings
        Public Property Shortcut As eShortcut
        Public Property Symbol As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean
    End Class

    Public Class MonthCalendarItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle()
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle()
        Public Property CalendarDimensions As Size = New Size(1, 1)
        Public Property ClearButtonVisible As Boolean
        Public Property DisplayMonth As Date
        Public Property TodayButtonVisible As Boolean
        Public Property Visible As Boolean = True
    End Class

End Namespace
