' Stands in for the FarPoint Spread value objects that the fentaDex designers assign: styles, grid lines, skins,
' renderers and scroll-bar settings. They only keep what is assigned; the grid view reads a few of them (colours,
' alignment, Locked).

Namespace Global.FarPoint.Win.Spread
    Public Class StyleInfo
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property HorizontalAlignment As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public Property VerticalAlignment As CellVerticalAlignment = CellVerticalAlignment.General
        Public Property Locked As Boolean
        Public Property Parent As String = ""
        Public Property VisualStyles As VisualStyles = VisualStyles.Auto

        Friend Function Copy() As StyleInfo
            Return DirectCast(MemberwiseClone(), StyleInfo)
        End Function
    End Class

    Public Class GridLine
        Public Sub New(type As GridLineType, color As Color)
            Me.Type = type
            Me.Color = color
        End Sub

        Public ReadOnly Property Type As GridLineType
        Public ReadOnly Property Color As Color
    End Class

    Public Class SpreadSkin
        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class

    Public Class SheetSkin
        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
    End Class

    Public NotInheritable Class DefaultSpreadSkins
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Office2007 As New SpreadSkin("Office2007")
        Public Shared ReadOnly Property Office2016White As New SpreadSkin("Office2016White")
    End Class

    Public NotInheritable Class DefaultSkins
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property [Default] As New SheetSkin("Default")
    End Class

    Public Class EnhancedFocusIndicatorRenderer
    End Class

    Public Class EnhancedScrollBarRenderer
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property BorderActiveColor As Color = Color.Empty
        Public Property TrackBarBackColor As Color = Color.Empty
    End Class

    ' The buttons a scroll bar shows, given as a comma-separated list of names.
    Public Class FpScrollBarButtonCollection
        Public Sub New(buttons As String)
            Me.Text = buttons
        End Sub

        Public ReadOnly Property Text As String
    End Class

    ' FpSpread.HorizontalScrollBar / VerticalScrollBar settings.
    Public Class SpreadScrollBarInfo
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String = ""
        ' An EnhancedScrollBarRenderer or a FlatScrollBarRenderer.
        Public Property Renderer As Object
    End Class

    Public Class FilterBarInfo
        Public Property DefaultStyle As New StyleInfo()
    End Class

    ' Defaults of the rows or columns of a header area (ColumnHeader.Rows.Default, RowHeader.Columns.Default, ...).
    Public Class HeaderLineDefaults
        Public Property VisualStyles As VisualStyles = VisualStyles.Auto
        Public Property Resizable As Boolean = True
    End Class

    ' One row (or column) of a header area; only the column header's row height is shown.
    Public Class HeaderLine
        Private ReadOnly _owner As SheetView
        Private _height As Single = SheetView.DefaultRowHeight

        Friend Sub New(owner As SheetView)
            _owner = owner
        End Sub

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                _height = value
                If _owner IsNot Nothing Then _owner.NotifyChanged()
            End Set
        End Property
    End Class

    Public Class HeaderLineCollection
        Private ReadOnly _owner As SheetView
        Private ReadOnly _lines As New List(Of HeaderLine)()

        Friend Sub New(owner As SheetView)
            _owner = owner
        End Sub

        Public ReadOnly Property [Default] As New HeaderLineDefaults()

        Public Function [Get](index As Integer) As HeaderLine
            If index < 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            While _lines.Count <= index
                _lines.Add(New HeaderLine(_owner))
            End While
            Return _lines(index)
        End Function
    End Class

    ' SheetView.RowHeader, ColumnHeader and ColumnFooter.
    Public Class SheetHeaderArea
        Friend Sub New(owner As SheetView)
            Columns = New HeaderLineCollection(owner)
            Rows = New HeaderLineCollection(owner)
        End Sub

        Public Property DefaultStyle As New StyleInfo()
        Public ReadOnly Property Columns As HeaderLineCollection
        Public ReadOnly Property Rows As HeaderLineCollection
    End Class

    ' The column header has one row of cells (row 0): a column's Label is the Value of its header cell.
    Public Class ColumnHeaderArea
        Inherits SheetHeaderArea

        Friend Sub New(owner As SheetView)
            MyBase.New(owner)
            Cells = New CellCollection(owner, True)
        End Sub

        Public ReadOnly Property Cells As CellCollection
    End Class
End Namespace
