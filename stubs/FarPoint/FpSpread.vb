' Stands in for FarPoint.Win.Spread.FpSpread (FarPoint Spread for Windows Forms): a grid control holding sheets
' (SheetView). It shows the active sheet in a DataGridView, with a strip of sheet tabs below it when there is more than
' one sheet, raises CellClick/CellDoubleClick/ButtonClicked/ActiveSheetChanged, prints a sheet and saves the sheets
' as an Excel workbook.

Imports System.ComponentModel
Imports System.IO
Imports CT = FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread
    Public Class CellClickEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.Button = button
            Me.ColumnHeader = columnHeader
            Me.RowHeader = rowHeader
        End Sub

        ' For a column-header click: the header row (0).
        Public ReadOnly Property Row As Integer
        ' -1 for a row-header click.
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs

        Public Sub New(row As Integer, column As Integer)
            Me.Row = row
            Me.Column = column
        End Sub

        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
    End Class

    Public Class SheetViewCollection
        Implements IEnumerable(Of SheetView)

        Private ReadOnly _owner As FpSpread
        Private ReadOnly _list As New List(Of SheetView)()

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Function Add(sheet As SheetView) As Integer
            If sheet Is Nothing Then Throw New ArgumentNullException(NameOf(sheet))
            sheet.Owner = _owner
            _list.Add(sheet)
            _owner.OnSheetsChanged()
            Return _list.Count - 1
        End Function

        Public Sub AddRange(sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub

        Public Function IndexOf(sheet As SheetView) As Integer
            Return _list.IndexOf(sheet)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of SheetView) Implements IEnumerable(Of SheetView).GetEnumerator
            Return _list.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As New DataGridView()
        Private ReadOnly _tabs As New FlowLayoutPanel()
        Private _activeIndex As Integer
        Private _initDepth As Integer
        Private _dirty As Boolean
        Private _posted As Boolean
        Private _rebuilding As Boolean
        Private _hPolicy As ScrollBarPolicy
        Private _vPolicy As ScrollBarPolicy
        Private _downAt As Point

        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)
        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
        Public Event ActiveSheetChanged As EventHandler

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            With _grid
                .Dock = DockStyle.Fill
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AutoGenerateColumns = False
                .RowHeadersWidth = 44
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                .RowTemplate.Height = CInt(SheetView.DefaultRowHeight)
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            End With
            _grid.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
            _grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            With _tabs
                .Dock = DockStyle.Bottom
                .Height = 24
                .WrapContents = False
                .Visible = False
                .Padding = New Padding(2, 0, 0, 0)
            End With
            Controls.Add(_tabs)
            Controls.Add(_grid)
            _grid.BringToFront()

            AddHandler _grid.MouseDown, Sub(s, e) _downAt = e.Location
            AddHandler _grid.MouseClick, AddressOf Grid_MouseClick
            AddHandler _grid.MouseDoubleClick, AddressOf Grid_MouseDoubleClick
            AddHandler _grid.CellContentClick, AddressOf Grid_CellContentClick
            AddHandler _grid.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler _grid.KeyDown, AddressOf Grid_KeyDown
            AddHandler _grid.CellValueChanged, AddressOf Grid_CellValueChanged
            AddHandler _grid.SelectionChanged, AddressOf Grid_SelectionChanged
            AddHandler _grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler _grid.DataError, AddressOf Grid_DataError
            AddHandler _grid.RowPostPaint, AddressOf Grid_RowPostPaint
        End Sub

#Region "Sheets"
        Public ReadOnly Property Sheets As SheetViewCollection

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If _activeIndex < 0 OrElse _activeIndex >= Sheets.Count Then Return Nothing
                Return Sheets(_activeIndex)
            End Get
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Sheets.Count Then Throw New ArgumentOutOfRangeException(NameOf(value))
                If value = _activeIndex Then Return
                _activeIndex = value
                RequestRefresh()
                RaiseEvent ActiveSheetChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Sub OnSheetsChanged()
            RequestRefresh()
        End Sub

        Friend Sub OnSheetChanged(sheet As SheetView)
            RequestRefresh()
        End Sub
#End Region

#Region "Printing and export"
        ' Prints the sheet with its PrintInfo on the default printer.
        Public Sub PrintSheet(sheetIndex As Integer)
            Using doc = SheetPrinter.CreateDocument(Sheets(sheetIndex), Font)
                doc.Print()
            End Using
        End Sub

        ' Writes every sheet (column headers, then the cells) as an Excel workbook: .xlsx content with
        ' UseOOXMLFormat, else .xls. Returns False when writing fails.
        Public Function SaveExcel(stream As Stream, flags As FarPoint.Excel.ExcelSaveFlags) As Boolean
            Return ExcelWriter.Save(Sheets, stream, flags)
        End Function
#End Region

#Region "Designer settings"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initDepth += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initDepth > 0 Then _initDepth -= 1
            If _initDepth = 0 Then RebuildView()
        End Sub

        Public Property BorderStyle As BorderStyle
            Get
                Return _grid.BorderStyle
            End Get
            Set(value As BorderStyle)
                _grid.BorderStyle = value
            End Set
        End Property

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _hPolicy
            End Get
            Set(value As ScrollBarPolicy)
                ' AsNeeded and Always both map to a shown bar, and the DataGridView draws a bar
                ' only when the content overflows, so Always acts like AsNeeded here, unlike
                ' Spread, which keeps an Always bar visible.
                _hPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return _vPolicy
            End Get
            Set(value As ScrollBarPolicy)
                _vPolicy = value
                ApplyScrollBars()
            End Set
        End Property

        Private Sub ApplyScrollBars()
            Dim h = _hPolicy <> ScrollBarPolicy.Never
            Dim v = _vPolicy <> ScrollBarPolicy.Never
            _grid.ScrollBars = If(h AndAlso v, ScrollBars.Both, If(h, ScrollBars.Horizontal, If(v, ScrollBars.Vertical, ScrollBars.None)))
        End Sub

        Public ReadOnly Property HorizontalScrollBar As New SpreadScrollBarInfo()
        Public ReadOnly Property VerticalScrollBar As New SpreadScrollBarInfo()
        ''' <summary>
        ''' FocusRenderer, Skin and TabStripInsertTab are only stored and nothing here reads them,
        ''' so no skin, focus indicator or insert tab appears, as they would in Spread.
        ''' </summary>
        Public Property FocusRenderer As EnhancedFocusIndicatorRenderer
        Public Property Skin As SpreadSkin
        Public Property TabStripInsertTab As Boolean = True
#End Region

#Region "View"
        Private Sub RequestRefresh()
            _dirty = True
            If _initDepth > 0 OrElse _posted OrElse IsDisposed OrElse Not IsHandleCreated Then Return
            _posted = True
            BeginInvoke(New MethodInvoker(AddressOf ApplyPending))
        End Sub

        Private Sub ApplyPending()
            _posted = False
            If _dirty AndAlso Not IsDisposed Then RebuildView()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _dirty AndAlso _initDepth = 0 Then RebuildView()
        End Sub

        Private Enum Kind
            Text
            Check
            Button
            Empty
        End Enum

        Private Shared Function KindOf(type As CT.BaseCellType) As Kind
            If TypeOf type Is CT.CheckBoxCellType Then Return Kind.Check
            If TypeOf type Is CT.ButtonCellType Then Return Kind.Button
            If TypeOf type Is CT.EmptyCellType Then Return Kind.Empty
            Return Kind.Text
        End Function

        Private Shared Function ToBoolean(value As Object) As Boolean
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
            If TypeOf value Is Boolean Then Return DirectCast(value, Boolean)
            Try
                Return CBool(value)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Private Shared Function Alignment(h As CellHorizontalAlignment, v As CellVerticalAlignment) As DataGridViewContentAlignment
            Dim row As Integer
            Select Case v
                Case CellVerticalAlignment.Top : row = 0
                Case CellVerticalAlignment.Bottom : row = 2
                Case Else : row = 1
            End Select
            Dim col As Integer
            Select Case h
                Case CellHorizontalAlignment.Center : col = 1
                Case CellHorizontalAlignment.Right : col = 2
                ' General falls to left alignment here, unlike Spread, where General aligns
                ' numbers to the right and text to the left.
                Case Else : col = 0
            End Select
            Dim all = {DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.TopRight,
                       DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleRight,
                       DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.BottomRight}
            Return all(row * 3 + col)
        End Function

        Private Shared Function NewCell(k As Kind) As DataGridViewCell
            Select Case k
                Case Kind.Check : Return New DataGridViewCheckBoxCell()
                Case Kind.Button : Return New DataGridViewButtonCell()
                Case Else : Return New DataGridViewTextBoxCell()
            End Select
        End Function

        ' Shows the active sheet again: tabs, columns, rows, values, colours, keeping the scroll position and the
        ' sheet's active cell.
        Private Sub RebuildView()
            _dirty = False
            If _grid.IsCurrentCellInEditMode Then _grid.EndEdit()
            _rebuilding = True
            Try
                RebuildTabs()
                Dim firstRow = If(_grid.Rows.Count > 0, _grid.FirstDisplayedScrollingRowIndex, -1)
                Dim hOffset = _grid.HorizontalScrollingOffset
                _grid.Rows.Clear()
                _grid.Columns.Clear()
                Dim sheet = ActiveSheet
                If sheet Is Nothing Then Return

                ' Only the first column header row's height and each column's Label are shown
                ' here, unlike Spread, which can show several column header rows.
                _grid.ColumnHeadersHeight = Math.Max(4, CInt(sheet.ColumnHeader.Rows.Get(0).Height))
                Dim rowMode = sheet.OperationMode = OperationMode.RowMode
                _grid.SelectionMode = If(rowMode, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                _grid.MultiSelect = Not rowMode
                ' The DataGridView has a single grid colour, so the horizontal grid line colour is
                ' used for every line here, unlike Spread, which draws horizontal and vertical
                ' grid lines with their own settings.
                If sheet.HorizontalGridLine IsNot Nothing AndAlso Not sheet.HorizontalGridLine.Color.IsEmpty Then _grid.GridColor = sheet.HorizontalGridLine.Color
                If Not sheet.GrayAreaBackColor.IsEmpty Then _grid.BackgroundColor = sheet.GrayAreaBackColor
                If Not sheet.DefaultStyle.BackColor.IsEmpty Then _grid.DefaultCellStyle.BackColor = sheet.DefaultStyle.BackColor
                If Not sheet.DefaultStyle.ForeColor.IsEmpty Then _grid.DefaultCellStyle.ForeColor = sheet.DefaultStyle.ForeColor

                Dim kinds(sheet.ColumnCount - 1) As Kind
                For c = 0 To sheet.ColumnCount - 1
                    Dim col = sheet.Columns(c)
                    kinds(c) = KindOf(col.CellType)
                    Dim gc As DataGridViewColumn
                    Select Case kinds(c)
                        Case Kind.Check : gc = New DataGridViewCheckBoxColumn()
                        Case Kind.Button
                            gc = New DataGridViewButtonColumn() With {
                                .Text = DirectCast(col.CellType, CT.ButtonCellType).Text, .UseColumnTextForButtonValue = True}
                        Case Else : gc = New DataGridViewTextBoxColumn()
                    End Select
                    gc.HeaderText = col.Label
                    gc.SortMode = DataGridViewColumnSortMode.NotSortable
                    gc.MinimumWidth = 2
                    gc.Width = Math.Max(2, CInt(col.Width))
                    gc.Visible = col.Visible
                    ' Check boxes are toggled by this control (ToggleCheck), the same way on .NET and Mono.
                    gc.ReadOnly = kinds(c) = Kind.Empty OrElse kinds(c) = Kind.Check OrElse (sheet.Protect AndAlso col.Locked)
                    gc.DefaultCellStyle.Alignment = Alignment(col.HorizontalAlignment, col.VerticalAlignment)
                    Dim tt = TryCast(col.CellType, CT.TextCellType)
                    If tt IsNot Nothing AndAlso (tt.WordWrap OrElse tt.Multiline) Then gc.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    _grid.Columns.Add(gc)
                Next

                ' Cells whose own type differs from the column's get a cell of their own kind. The row's cells are
                ' built in one go: Mono's DataGridViewCellCollection inserts instead of replacing on assignment.
                Dim rows(sheet.RowCount - 1) As DataGridViewRow
                Dim buttonTexts As New List(Of Tuple(Of Integer, Integer, String))()
                For r = 0 To sheet.RowCount - 1
                    Dim gr As New DataGridViewRow()
                    Dim cells(sheet.ColumnCount - 1) As DataGridViewCell
                    For c = 0 To sheet.ColumnCount - 1
                        Dim type = sheet.GetEffectiveCellType(r, c)
                        Dim k = KindOf(type)
                        If k <> kinds(c) OrElse (k = Kind.Button AndAlso type IsNot sheet.Columns(c).CellType) Then
                            cells(c) = NewCell(k)
                            If k = Kind.Button Then buttonTexts.Add(Tuple.Create(r, c, DirectCast(type, CT.ButtonCellType).Text))
                        Else
                            cells(c) = DirectCast(_grid.Columns(c).CellTemplate.Clone(), DataGridViewCell)
                        End If
                    Next
                    gr.Cells.AddRange(cells)
                    gr.Height = Math.Max(3, CInt(sheet.GetRowHeight(r)))
                    For c = 0 To sheet.ColumnCount - 1
                        Dim k = KindOf(sheet.GetEffectiveCellType(r, c))
                        Dim d = sheet.GetCellData(False, r, c, False)
                        If d Is Nothing Then Continue For
                        Select Case k
                            Case Kind.Check : gr.Cells(c).Value = ToBoolean(d.Value)
                            Case Kind.Text : gr.Cells(c).Value = SheetView.FormatValue(d.Value)
                        End Select
                        If Not d.ForeColor.IsEmpty Then
                            gr.Cells(c).Style.ForeColor = d.ForeColor
                            gr.Cells(c).Style.SelectionForeColor = d.ForeColor
                        End If
                        If Not d.BackColor.IsEmpty Then gr.Cells(c).Style.BackColor = d.BackColor
                    Next
                    rows(r) = gr
                Next
                If rows.Length > 0 Then _grid.Rows.AddRange(rows)
                For Each bt In buttonTexts
                    _grid.Rows(bt.Item1).Cells(bt.Item2).Value = bt.Item3
                Next

                ' Scroll position and current cell are restored on a best-effort basis (the grid may refuse them
                ' before it is shown).
                Try
                    If firstRow >= 0 AndAlso firstRow < _grid.Rows.Count Then _grid.FirstDisplayedScrollingRowIndex = firstRow
                    If hOffset > 0 Then _grid.HorizontalScrollingOffset = hOffset
                    Dim ar = sheet.ActiveRowIndex, ac = sheet.ActiveColumnIndex
                    If ar < 0 OrElse ar >= _grid.Rows.Count Then
                        _grid.CurrentCell = Nothing
                        _grid.ClearSelection()
                    Else
                        If ac < 0 OrElse ac >= _grid.Columns.Count OrElse Not _grid.Columns(ac).Visible Then
                            ac = -1
                            For c = 0 To _grid.Columns.Count - 1
                                If _grid.Columns(c).Visible Then ac = c : Exit For
                            Next
                        End If
                        If ac >= 0 Then _grid.CurrentCell = _grid.Rows(ar).Cells(ac)
                    End If
                Catch ex As InvalidOperationException
                End Try
            Finally
                _rebuilding = False
            End Try
            StoreSelection()
        End Sub

        Private Sub RebuildTabs()
            _tabs.Visible = Sheets.Count > 1
            While _tabs.Controls.Count > Sheets.Count
                Dim b = _tabs.Controls(_tabs.Controls.Count - 1)
                _tabs.Controls.Remove(b)
                b.Dispose()
            End While
            While _tabs.Controls.Count < Sheets.Count
                Dim b As New Button() With {.FlatStyle = FlatStyle.Flat, .AutoSize = True, .Height = 22, .Margin = New Padding(0, 0, 2, 0), .Tag = _tabs.Controls.Count}
                AddHandler b.Click, Sub(s, e) ActiveSheetIndex = CInt(DirectCast(s, Button).Tag)
                _tabs.Controls.Add(b)
            End While
            For i = 0 To Sheets.Count - 1
                Dim b = _tabs.Controls(i)
                b.Text = Sheets(i).SheetName
                Dim active = i = _activeIndex
                b.BackColor = If(active, SystemColors.Window, SystemColors.Control)
                DirectCast(b, Button).FlatAppearance.BorderSize = If(active, 2, 1)
            Next
        End Sub

        ' Copies the grid's selection into the active sheet (rows as whole-width ranges).
        Private Sub StoreSelection()
            Dim sheet = ActiveSheet
            If sheet Is Nothing Then Return
            sheet.SelectionList.Clear()
            If _grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect Then
                Dim idx As New List(Of Integer)()
                For Each gr As DataGridViewRow In _grid.SelectedRows
                    idx.Add(gr.Index)
                Next
                idx.Sort()
                Dim i = 0
                While i < idx.Count
                    Dim j = i
                    While j + 1 < idx.Count AndAlso idx(j + 1) = idx(j) + 1
                        j += 1
                    End While
                    sheet.SelectionList.Add(New CellRange(idx(i), 0, j - i + 1, sheet.ColumnCount))
                    i = j + 1
                End While
            Else
                For Each gc As DataGridViewCell In _grid.SelectedCells
                    sheet.SelectionList.Add(New CellRange(gc.RowIndex, gc.ColumnIndex, 1, 1))
                Next
                sheet.SelectionList.Sort(Function(a, b) If(a.Row <> b.Row, a.Row.CompareTo(b.Row), a.Column.CompareTo(b.Column)))
            End If
        End Sub

        ' Clicks are found by hit-testing the grid's own mouse events: Mono's DataGridView raises no cell events for
        ' header double-clicks or row-header clicks. A press that turned into a drag (e.g. a column resize) is no click.
        Private Function HitArgs(e As MouseEventArgs) As CellClickEventArgs
            Dim hit = _grid.HitTest(e.X, e.Y)
            Select Case hit.Type
                Case DataGridViewHitTestType.Cell
                    Return New CellClickEventArgs(hit.RowIndex, hit.ColumnIndex, e.Button, False, False)
                Case DataGridViewHitTestType.ColumnHeader
                    Return New CellClickEventArgs(0, hit.ColumnIndex, e.Button, True, False)
                Case DataGridViewHitTestType.RowHeader
                    Return New CellClickEventArgs(hit.RowIndex, -1, e.Button, False, True)
            End Select
            Return Nothing
        End Function

        Private Sub Grid_MouseClick(sender As Object, e As MouseEventArgs)
            If Math.Abs(e.X - _downAt.X) > SystemInformation.DragSize.Width OrElse Math.Abs(e.Y - _downAt.Y) > SystemInformation.DragSize.Height Then Return
            Dim a = HitArgs(e)
            If a Is Nothing Then Return
            If e.Button = MouseButtons.Left AndAlso Not a.ColumnHeader AndAlso Not a.RowHeader Then ToggleCheck(a.Row, a.Column)
            RaiseEvent CellClick(Me, a)
        End Sub

        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Space AndAlso _grid.CurrentCell IsNot Nothing Then
                If ToggleCheck(_grid.CurrentCell.RowIndex, _grid.CurrentCell.ColumnIndex) Then e.Handled = True
            End If
        End Sub

        ' Flips the Boolean value of an editable check-box cell; False when the cell is no such cell.
        Private Function ToggleCheck(row As Integer, column As Integer) As Boolean
            Dim sheet = ActiveSheet
            If sheet Is Nothing OrElse row < 0 OrElse row >= sheet.RowCount OrElse column < 0 OrElse column >= sheet.ColumnCount Then Return False
            If KindOf(sheet.GetEffectiveCellType(row, column)) <> Kind.Check OrElse sheet.IsCellReadOnly(row, column) Then Return False
            Dim value = Not ToBoolean(sheet.Cells(row, column).Value)
            sheet.SetValueFromView(row, column, value)
            _rebuilding = True
            Try
                _grid.Rows(row).Cells(column).Value = value
            Finally
                _rebuilding = False
            End Try
            Return True
        End Function

        Private Sub Grid_MouseDoubleClick(sender As Object, e As MouseEventArgs)
            Dim a = HitArgs(e)
            If a IsNot Nothing Then RaiseEvent CellDoubleClick(Me, a)
        End Sub

        Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
            Dim sheet = ActiveSheet
            If sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= sheet.RowCount Then Return
            ' ButtonClicked is raised only for button cells here, unlike Spread, which also raises
            ' it when a check-box cell is clicked.
            If TypeOf sheet.GetEffectiveCellType(e.RowIndex, e.ColumnIndex) Is CT.ButtonCellType Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(e.RowIndex, e.ColumnIndex))
            End If
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            Dim sheet = ActiveSheet
            If sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.RowIndex >= sheet.RowCount Then e.Cancel = True : Return
            Dim k = KindOf(sheet.GetEffectiveCellType(e.RowIndex, e.ColumnIndex))
            If k = Kind.Empty OrElse k = Kind.Button OrElse sheet.IsCellReadOnly(e.RowIndex, e.ColumnIndex) Then e.Cancel = True
        End Sub

        Private Sub Grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            Dim sheet = ActiveSheet
            If _rebuilding OrElse sheet Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If e.RowIndex >= sheet.RowCount OrElse e.ColumnIndex >= sheet.ColumnCount Then Return
            Dim gc = _grid.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If TypeOf gc Is DataGridViewTextBoxCell Then
                sheet.SetValueFromView(e.RowIndex, e.ColumnIndex, SheetView.FormatValue(gc.Value))
            End If
        End Sub

        Private Sub Grid_SelectionChanged(sender As Object, e As EventArgs)
            If Not _rebuilding Then StoreSelection()
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs)
            Dim sheet = ActiveSheet
            If _rebuilding OrElse sheet Is Nothing OrElse _grid.CurrentCell Is Nothing Then Return
            sheet.SetActiveCellFromView(_grid.CurrentCell.RowIndex, _grid.CurrentCell.ColumnIndex)
        End Sub

        Private Sub Grid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub

        ' Row numbers (1-based) in the row header.
        Private Sub Grid_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            Dim r As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, _grid.RowHeadersWidth - 4, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), If(_grid.RowHeadersDefaultCellStyle.Font, _grid.Font), r,
                                  SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right Or TextFormatFlags.SingleLine)
        End Sub
#End Region
    End Class
End Namespace
