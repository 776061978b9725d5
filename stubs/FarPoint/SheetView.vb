' Stands in for FarPoint.Win.Spread.SheetView: one sheet of an FpSpread, holding its columns, rows, header captions
' and cell values in plain lists. Every change is reported to the owning FpSpread, which redraws its grid.

Imports System.ComponentModel
Imports System.Text
Imports CT = FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread
    Public Class SheetView
        Inherits Component
        Implements ISupportInitialize

        Friend Const DefaultRowHeight As Single = 20
        Friend Const DefaultColumnWidth As Single = 60

        ' What is stored for one cell.
        Friend Class CellData
            Public Value As Object
            Public Tag As Object
            Public ForeColor As Color = Color.Empty
            Public BackColor As Color = Color.Empty
            Public CellType As CT.BaseCellType
            Public Locked As Boolean?

            Public Function Copy() As CellData
                Return DirectCast(MemberwiseClone(), CellData)
            End Function
        End Class

        Friend Class RowData
            Public Height As Single = DefaultRowHeight
            ' Created when a cell of the row is first written; may be shorter than ColumnCount.
            Public Cells As CellData()

            Public Function Copy() As RowData
                Dim r As New RowData With {.Height = Height}
                If Cells IsNot Nothing Then
                    r.Cells = New CellData(Cells.Length - 1) {}
                    For i = 0 To Cells.Length - 1
                        If Cells(i) IsNot Nothing Then r.Cells(i) = Cells(i).Copy()
                    Next
                End If
                Return r
            End Function
        End Class

        Private ReadOnly _rowData As New List(Of RowData)()
        Friend ReadOnly ColumnList As New List(Of Column)()
        Friend ReadOnly SelectionList As New List(Of CellRange)()
        Private _initDepth As Integer
        Private _sheetName As String = "Sheet1"
        Private _protect As Boolean = True
        Private _operationMode As OperationMode = OperationMode.Normal
        Private _activeRow As Integer
        Private _activeColumn As Integer

        ' The FpSpread showing this sheet (set by FpSpread.Sheets.Add/AddRange).
        Friend Owner As FpSpread

        Public Sub New()
            Cells = New CellCollection(Me, False)
            Columns = New ColumnCollection(Me)
            Rows = New RowCollection(Me)
            ResetAreas()
        End Sub

        Private Sub ResetAreas()
            ColumnHeader = New ColumnHeaderArea(Me)
            RowHeader = New SheetHeaderArea(Me)
            ColumnFooter = New SheetHeaderArea(Me)
            DefaultStyle = New StyleInfo()
            SheetCornerStyle = New StyleInfo()
            ColumnFooterSheetCornerStyle = New StyleInfo()
            FilterBarHeaderStyle = New StyleInfo()
            FilterBar = New FilterBarInfo()
        End Sub

#Region "Change notification"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initDepth += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initDepth > 0 Then _initDepth -= 1
            NotifyChanged()
        End Sub

        Friend Sub NotifyChanged()
            If _initDepth = 0 AndAlso Owner IsNot Nothing Then Owner.OnSheetChanged(Me)
        End Sub
#End Region

#Region "Size, rows and columns"
        Public Property RowCount As Integer
            Get
                Return _rowData.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value < _rowData.Count Then
                    _rowData.RemoveRange(value, _rowData.Count - value)
                Else
                    While _rowData.Count < value
                        _rowData.Add(New RowData())
                    End While
                End If
                NotifyChanged()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return ColumnList.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value < ColumnList.Count Then
                    ColumnList.RemoveRange(value, ColumnList.Count - value)
                    For Each r In _rowData
                        If r.Cells IsNot Nothing AndAlso r.Cells.Length > value Then ReDim Preserve r.Cells(value - 1)
                    Next
                Else
                    While ColumnList.Count < value
                        ColumnList.Add(New Column(Me))
                    End While
                End If
                NotifyChanged()
            End Set
        End Property

        Public Sub AddRows(row As Integer, count As Integer)
            If row < 0 OrElse row > _rowData.Count Then Throw New ArgumentOutOfRangeException(NameOf(row))
            For i = 1 To count
                _rowData.Insert(row, New RowData())
            Next
            NotifyChanged()
        End Sub

        Public Sub RemoveRows(row As Integer, count As Integer)
            If row < 0 OrElse count < 0 OrElse row + count > _rowData.Count Then Throw New ArgumentOutOfRangeException(NameOf(row))
            _rowData.RemoveRange(row, count)
            NotifyChanged()
        End Sub

        Public ReadOnly Property Cells As CellCollection
        Public ReadOnly Property Columns As ColumnCollection
        Public ReadOnly Property Rows As RowCollection

        Friend Function ColumnIndexOf(column As Column) As Integer
            Return ColumnList.IndexOf(column)
        End Function

        ' The stored data of a cell; Nothing (when create is False) if it was never written or lies outside the sheet.
        Friend Function GetCellData(header As Boolean, row As Integer, column As Integer, create As Boolean) As CellData
            If header Then
                If row <> 0 OrElse column < 0 OrElse column >= ColumnList.Count Then
                    If create Then Throw New ArgumentOutOfRangeException(If(row <> 0, NameOf(row), NameOf(column)))
                    Return Nothing
                End If
                Return ColumnList(column).HeaderData
            End If
            If row < 0 OrElse row >= _rowData.Count OrElse column < 0 OrElse column >= ColumnList.Count Then
                If create Then Throw New ArgumentOutOfRangeException(If(column >= 0 AndAlso column < ColumnList.Count, NameOf(row), NameOf(column)))
                Return Nothing
            End If
            Dim rd = _rowData(row)
            If rd.Cells Is Nothing OrElse rd.Cells.Length <= column Then
                If Not create Then Return Nothing
                ReDim Preserve rd.Cells(ColumnList.Count - 1)
            End If
            If rd.Cells(column) Is Nothing AndAlso create Then rd.Cells(column) = New CellData()
            Return rd.Cells(column)
        End Function

        ' The cell type in force: the cell's own, else the column's (Nothing = plain text).
        Friend Function GetEffectiveCellType(row As Integer, column As Integer) As CT.BaseCellType
            Dim d = GetCellData(False, row, column, False)
            If d IsNot Nothing AndAlso d.CellType IsNot Nothing Then Return d.CellType
            ' Rows take no part in this lookup: a cell without its own type gets the column's,
            ' whereas Spread checks the row's style before the column's.
            Return ColumnList(column).CellType
        End Function

        ''' <summary>
        ''' As with cell types, a row's Locked setting is not consulted here, whereas in Spread the
        ''' row's style comes between the cell's and the column's.
        ''' </summary>
        Friend Function IsCellLocked(row As Integer, column As Integer) As Boolean
            Dim d = GetCellData(False, row, column, False)
            If d IsNot Nothing AndAlso d.Locked.HasValue Then Return d.Locked.Value
            If column < 0 OrElse column >= ColumnList.Count Then Return DefaultStyle.Locked
            Return ColumnList(column).Locked
        End Function

        ' A cell the user may not change: the sheet is protected and the cell locked.
        Friend Function IsCellReadOnly(row As Integer, column As Integer) As Boolean
            Return _protect AndAlso IsCellLocked(row, column)
        End Function

        ' Stores a value edited in the grid, which already shows it.
        Friend Sub SetValueFromView(row As Integer, column As Integer, value As Object)
            GetCellData(False, row, column, True).Value = value
        End Sub

        Friend Shared Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Return Convert.ToString(value)
        End Function

        Friend Shared Function IsEmptyValue(value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is DBNull OrElse (TypeOf value Is String AndAlso DirectCast(value, String).Length = 0)
        End Function

        ' Index of the last row holding a value; -1 when there is none.
        Public Function GetLastNonEmptyRow(flags As NonEmptyItemFlag) As Integer
            ' The flags argument is ignored, so only stored values count, whereas Spread also
            ' counts the items the flags name, such as styles or tags.
            For r = _rowData.Count - 1 To 0 Step -1
                Dim cells = _rowData(r).Cells
                If cells Is Nothing Then Continue For
                For Each d In cells
                    If d IsNot Nothing AndAlso Not IsEmptyValue(d.Value) Then Return r
                Next
            Next
            Return -1
        End Function
#End Region

#Region "Row heights"
        Friend Function GetRowHeight(row As Integer) As Single
            Return _rowData(row).Height
        End Function

        Public Sub SetRowHeight(row As Integer, height As Integer)
            _rowData(row).Height = height
            NotifyChanged()
        End Sub

        Friend Sub SetRowHeight(row As Integer, height As Single)
            _rowData(row).Height = height
            NotifyChanged()
        End Sub

        ' The height that shows the whole text of the row's visible cells: word-wrap text cells wrap within the column
        ' width, multi-line ones keep their line breaks. Never below the default row height.
        Public Function GetPreferredRowHeight(row As Integer) As Integer
            Dim font = If(Owner IsNot Nothing, Owner.Font, Control.DefaultFont)
            Dim best = CInt(DefaultRowHeight)
            For c = 0 To ColumnList.Count - 1
                Dim col = ColumnList(c)
                If Not col.Visible Then Continue For
                Dim text = Cells(row, c).Text
                If text.Length = 0 Then Continue For
                Dim tt = TryCast(GetEffectiveCellType(row, c), CT.TextCellType)
                Dim flags = TextFormatFlags.NoPadding Or TextFormatFlags.TextBoxControl
                Dim proposed As New Size(Integer.MaxValue, Integer.MaxValue)
                If tt IsNot Nothing AndAlso tt.WordWrap Then
                    flags = flags Or TextFormatFlags.WordBreak
                    proposed = New Size(Math.Max(1, CInt(col.Width) - 6), Integer.MaxValue)
                ElseIf tt Is Nothing OrElse Not tt.Multiline Then
                    flags = flags Or TextFormatFlags.SingleLine
                End If
                Dim h = TextRenderer.MeasureText(text, font, proposed, flags).Height + 6
                If h > best Then best = h
            Next
            Return best
        End Function
#End Region

#Region "Protection, selection and clipboard text"
        ' With Protect on, cells of locked columns cannot be edited.
        Public Property Protect As Boolean
            Get
                Return _protect
            End Get
            Set(value As Boolean)
                _protect = value
                NotifyChanged()
            End Set
        End Property

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value
                NotifyChanged()
            End Set
        End Property

        Public Property ActiveRowIndex As Integer
            Get
                Return _activeRow
            End Get
            Set(value As Integer)
                _activeRow = value
                NotifyChanged()
            End Set
        End Property

        Public Property ActiveColumnIndex As Integer
            Get
                Return _activeColumn
            End Get
            Set(value As Integer)
                _activeColumn = value
                NotifyChanged()
            End Set
        End Property

        ' Called by the grid view when the user moves the current cell.
        Friend Sub SetActiveCellFromView(row As Integer, column As Integer)
            _activeRow = row
            _activeColumn = column
        End Sub

        Public ReadOnly Property SelectionCount As Integer
            Get
                Return SelectionList.Count
            End Get
        End Property

        ' A selected block of cells; a selected row covers all columns (Column 0, ColumnCount columns).
        Public Function GetSelection(index As Integer) As CellRange
            ' A whole selected row here has column 0 and a ColumnCount-wide extent, whereas Spread
            ' gives -1 for the column and column count of such a range, so code testing for -1
            ' finds nothing here.
            Return SelectionList(index)
        End Function

        ' The cells' texts, tab between columns and a line break between rows. A negative start or count means the
        ' whole sheet in that direction.
        Public Function GetClip(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer) As String
            NormalizeRange(row, rowCount, Me.RowCount)
            NormalizeRange(column, columnCount, Me.ColumnCount)
            Dim sb As New StringBuilder()
            For r = row To row + rowCount - 1
                If r > row Then sb.Append(vbCrLf)
                For c = column To column + columnCount - 1
                    If c > column Then sb.Append(vbTab)
                    sb.Append(Cells(r, c).Text)
                Next
            Next
            Return sb.ToString()
        End Function

        ' Writes text laid out as GetClip returns it. A cell whose text is unchanged keeps its stored value.
        Public Sub SetClip(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, value As String)
            NormalizeRange(row, rowCount, Me.RowCount)
            NormalizeRange(column, columnCount, Me.ColumnCount)
            Dim lines = If(value, "").Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
            For i = 0 To Math.Min(rowCount, lines.Length) - 1
                Dim parts = lines(i).Split(ControlChars.Tab)
                For j = 0 To Math.Min(columnCount, parts.Length) - 1
                    Dim d = GetCellData(False, row + i, column + j, False)
                    Dim current = FormatValue(If(d Is Nothing, Nothing, d.Value))
                    If current <> parts(j) Then GetCellData(False, row + i, column + j, True).Value = parts(j)
                Next
            Next
            NotifyChanged()
        End Sub

        Private Shared Sub NormalizeRange(ByRef start As Integer, ByRef count As Integer, total As Integer)
            If start < 0 Then start = 0 : count = total
            If count < 0 Then count = total - start
            count = Math.Max(0, Math.Min(count, total - start))
        End Sub
#End Region

#Region "Sheet settings"
        Public Property SheetName As String
            Get
                Return _sheetName
            End Get
            Set(value As String)
                _sheetName = value
                NotifyChanged()
            End Set
        End Property

        Public Property PrintInfo As New PrintInfo()

        Public Property ColumnHeader As ColumnHeaderArea
        Public Property RowHeader As SheetHeaderArea
        Public Property ColumnFooter As SheetHeaderArea
        Public Property DefaultStyle As StyleInfo
        Public Property SheetCornerStyle As StyleInfo
        Public Property ColumnFooterSheetCornerStyle As StyleInfo
        Public Property FilterBarHeaderStyle As StyleInfo
        Public Property FilterBar As FilterBarInfo
        Public Property GrayAreaBackColor As Color = Color.Empty
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property ActiveSkin As SheetSkin
        Public Property ReferenceStyle As ReferenceStyle

        ' Back to an empty sheet with default settings.
        Public Sub Reset()
            _rowData.Clear()
            ColumnList.Clear()
            SelectionList.Clear()
            ResetAreas()
            _protect = True
            _operationMode = OperationMode.Normal
            _activeRow = 0
            _activeColumn = 0
            GrayAreaBackColor = Color.Empty
            HorizontalGridLine = Nothing
            VerticalGridLine = Nothing
            PrintInfo = New PrintInfo()
            NotifyChanged()
        End Sub

        ' A new sheet with the same columns (tags, captions, cell types, widths, visibility, locking), settings and
        ' cells.
        Public Function Clone() As SheetView
            Dim s As New SheetView()
            For Each c In ColumnList
                s.ColumnList.Add(c.CopyFor(s))
            Next
            For Each r In _rowData
                s._rowData.Add(r.Copy())
            Next
            s.ColumnHeader.Rows.Get(0).Height = ColumnHeader.Rows.Get(0).Height
            s._sheetName = _sheetName
            s._protect = _protect
            s._operationMode = _operationMode
            s.DefaultStyle = DefaultStyle.Copy()
            s.GrayAreaBackColor = GrayAreaBackColor
            s.HorizontalGridLine = HorizontalGridLine
            s.VerticalGridLine = VerticalGridLine
            s.ActiveSkin = ActiveSkin
            s.ReferenceStyle = ReferenceStyle
            s.PrintInfo = PrintInfo
            Return s
        End Function
#End Region
    End Class
End Namespace
