' Stands in for the FarPoint Spread cell, column and row objects (FarPoint.Win.Spread.Cell, Column, Row and their
' collections). Cell and Row are views onto the SheetView's stored data; Column objects are the stored columns.

Imports CT = FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread
    ' One cell, or a rectangular range of cells (Cells(row, col, row2, col2)): setting a property sets it on every cell
    ' of the range, reading returns the first cell's value.
    Public Class Cell
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _header As Boolean
        Private ReadOnly _row, _col, _row2, _col2 As Integer

        Friend Sub New(sheet As SheetView, header As Boolean, row As Integer, col As Integer, row2 As Integer, col2 As Integer)
            _sheet = sheet
            _header = header
            _row = Math.Min(row, row2)
            _col = Math.Min(col, col2)
            _row2 = Math.Max(row, row2)
            _col2 = Math.Max(col, col2)
        End Sub

        Private Function Peek() As SheetView.CellData
            Return _sheet.GetCellData(_header, _row, _col, False)
        End Function

        Private Sub Update(change As Action(Of SheetView.CellData))
            For r = _row To _row2
                For c = _col To _col2
                    change(_sheet.GetCellData(_header, r, c, True))
                Next
            Next
            _sheet.NotifyChanged()
        End Sub

        ' Kept as stored: Strings, Doubles, Booleans, ...; Nothing when never set.
        Public Property Value As Object
            Get
                Dim d = Peek()
                Return If(d Is Nothing, Nothing, d.Value)
            End Get
            Set(value As Object)
                Update(Sub(d) d.Value = value)
            End Set
        End Property

        ' The value as shown; setting it stores the text as the Value.
        Public Property Text As String
            Get
                Dim d = Peek()
                Return SheetView.FormatValue(If(d Is Nothing, Nothing, d.Value))
            End Get
            Set(value As String)
                Dim s = If(value, "")
                Update(Sub(d) d.Value = s)
            End Set
        End Property

        Public Property Tag As Object
            Get
                Dim d = Peek()
                Return If(d Is Nothing, Nothing, d.Tag)
            End Get
            Set(value As Object)
                Update(Sub(d) d.Tag = value)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Dim d = Peek()
                Return If(d Is Nothing, Color.Empty, d.ForeColor)
            End Get
            Set(value As Color)
                Update(Sub(d) d.ForeColor = value)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Dim d = Peek()
                Return If(d Is Nothing, Color.Empty, d.BackColor)
            End Get
            Set(value As Color)
                Update(Sub(d) d.BackColor = value)
            End Set
        End Property

        ' The cell's own type; Nothing means the column's type applies.
        Public Property CellType As CT.BaseCellType
            Get
                Dim d = Peek()
                Return If(d Is Nothing, Nothing, d.CellType)
            End Get
            Set(value As CT.BaseCellType)
                Update(Sub(d) d.CellType = value)
            End Set
        End Property

        ' The cell's own setting, else its column's.
        Public Property Locked As Boolean
            Get
                If _header Then
                    Dim d = Peek()
                    Return d IsNot Nothing AndAlso d.Locked.GetValueOrDefault()
                End If
                Return _sheet.IsCellLocked(_row, _col)
            End Get
            Set(value As Boolean)
                Update(Sub(d) d.Locked = value)
            End Set
        End Property
    End Class

    ' SheetView.Cells and ColumnHeader.Cells.
    Public Class CellCollection
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _header As Boolean

        Friend Sub New(sheet As SheetView, header As Boolean)
            _sheet = sheet
            _header = header
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_sheet, _header, row, column, row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As Cell
            Get
                Return New Cell(_sheet, _header, row, column, row2, column2)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    Public Class Column
        Private ReadOnly _sheet As SheetView
        Private _visible As Boolean = True
        Private _width As Single = SheetView.DefaultColumnWidth
        Private _locked As Boolean?
        Private _cellType As CT.BaseCellType
        Private _hAlign As CellHorizontalAlignment
        Private _vAlign As CellVerticalAlignment
        ' The column header cell (row 0); its Value is the Label.
        Friend HeaderData As New SheetView.CellData()

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return _sheet.ColumnIndexOf(Me)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _sheet.NotifyChanged()
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                _width = value
                _sheet.NotifyChanged()
            End Set
        End Property

        ' The header caption.
        Public Property Label As String
            Get
                ' The label comes from the column's single header cell, whereas Spread's column
                ' header can have several rows of cells.
                Return SheetView.FormatValue(HeaderData.Value)
            End Get
            Set(value As String)
                HeaderData.Value = value
                _sheet.NotifyChanged()
            End Set
        End Property

        ' Columns("...") finds a column by this Tag.
        Public Property Tag As Object

        ' The column's own setting, else the sheet's DefaultStyle.Locked.
        Public Property Locked As Boolean
            Get
                Return If(_locked, _sheet.DefaultStyle.Locked)
            End Get
            Set(value As Boolean)
                _locked = value
                _sheet.NotifyChanged()
            End Set
        End Property

        Public Property CellType As CT.BaseCellType
            Get
                Return _cellType
            End Get
            Set(value As CT.BaseCellType)
                _cellType = value
                _sheet.NotifyChanged()
            End Set
        End Property

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _hAlign
            End Get
            Set(value As CellHorizontalAlignment)
                _hAlign = value
                _sheet.NotifyChanged()
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vAlign
            End Get
            Set(value As CellVerticalAlignment)
                _vAlign = value
                _sheet.NotifyChanged()
            End Set
        End Property

        Friend Function CopyFor(sheet As SheetView) As Column
            Dim c As New Column(sheet)
            c._visible = _visible
            c._width = _width
            c._locked = _locked
            c._cellType = _cellType
            c._hAlign = _hAlign
            c._vAlign = _vAlign
            c.Tag = Tag
            c.HeaderData = HeaderData.Copy()
            Return c
        End Function
    End Class

    ' SheetView.Columns: by index, or by the column's Tag (Nothing when no column has it).
    Public Class ColumnCollection
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _sheet.ColumnList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(tag As String) As Column
            Get
                For Each c In _sheet.ColumnList
                    If c.Tag IsNot Nothing AndAlso String.Equals(c.Tag.ToString(), tag, StringComparison.Ordinal) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return Item(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _sheet.ColumnList.Count
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        Public ReadOnly Property Index As Integer

        Public Property Height As Single
            Get
                Return _sheet.GetRowHeight(Index)
            End Get
            Set(value As Single)
                _sheet.SetRowHeight(Index, value)
            End Set
        End Property

        ' The height that fits the row's text (wrapped in word-wrap/multi-line text cells).
        Public Function GetPreferredHeight() As Single
            Return _sheet.GetPreferredRowHeight(Index)
        End Function
    End Class

    Public Class RowCollection
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                If index < 0 OrElse index >= _sheet.RowCount Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return New Row(_sheet, index)
            End Get
        End Property

        Public Function [Get](index As Integer) As Row
            Return Item(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _sheet.RowCount
            End Get
        End Property
    End Class
End Namespace
