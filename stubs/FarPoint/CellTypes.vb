' Stands in for the FarPoint Spread cell types (FarPoint.Win.Spread.CellType): how a column or a single cell is shown
' and edited. FpSpread maps them to DataGridView text, check-box and button cells.

Namespace Global.FarPoint.Win.Spread.CellType
    ' Common base so that Column.CellType and Cell.CellType accept every cell type.
    Public MustInherit Class BaseCellType
    End Class

    Public Class TextCellType
        Inherits BaseCellType
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
    End Class

    ' Shows a Boolean Value as a check box; toggled by the user in editable cells.
    Public Class CheckBoxCellType
        Inherits BaseCellType
    End Class

    ' Shows a button labelled Text; pressing it raises FpSpread.ButtonClicked.
    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property ButtonColor As Color = Color.Empty
        Public Property ButtonColor2 As Color = Color.Empty
        Public Property DarkColor As Color = Color.Empty
        Public Property TextColor As Color = Color.Empty
    End Class

    ' Shows nothing and raises no events. Holds no resources: one instance may serve many cells and be disposed while
    ' they still refer to it.
    Public Class EmptyCellType
        Inherits BaseCellType
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
