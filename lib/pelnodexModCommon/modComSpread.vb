Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread

    ''' <summary>
    ''' Helpers for the FarPoint spread grids.
    ''' </summary>
    Public Module modComSpread

        ''' <summary>
        ''' Remembers one sheet's last sorted column and direction, so a repeated click on the same
        ''' header can flip the order.
        ''' </summary>
        Private Class SortState
            Public Column As Integer
            Public Ascending As Boolean
        End Class

        ''' <summary>
        ''' Keyed weakly by SheetView, so a sheet's entry goes away with the sheet and the table
        ''' does not keep it alive.
        ''' </summary>
        Private ReadOnly sortStates As New ConditionalWeakTable(Of SheetView, SortState)
        ''' <summary>
        ''' Shared by every grid: the last text searched, offered as the default next time.
        ''' </summary>
        Private lastSearch As String = ""

        ''' <summary>
        ''' Gives every spread grid on frm (at any depth) the arrow cursor.
        ''' </summary>
        Public Sub SpreadSetCursor(ByVal frm As Control)
            If frm Is Nothing Then Return
            For Each c As Control In frm.Controls
                If TypeOf c Is FpSpread Then
                    c.Cursor = Cursors.Default
                ElseIf c.HasChildren Then
                    ' Recurses only into containers that are not spreads; a spread's own child
                    ' controls are not visited.
                    SpreadSetCursor(c)
                End If
            Next
        End Sub

        ''' <summary>
        ''' The cell of row in the column whose Tag is tag.
        ''' </summary>
        Public Function CellX(ByVal sheet As SheetView, ByVal row As Integer, ByVal tag As String) As Cell
            Dim col As Column = sheet.Columns(tag)
            ' A missing tag throws here, so a wrong tag fails at the lookup rather than later at
            ' the cell.
            If col Is Nothing Then Throw New ArgumentException("No column with Tag " & tag, NameOf(tag))
            Return sheet.Cells(row, col.Index)
        End Function

        ''' <summary>
        ''' Asks for a text and selects the next row (after the active one, wrapping round) of sheet
        ''' sheetIndex whose cell in column contains it.
        ''' </summary>
        Public Sub SprSearchShow(ByVal spread As FpSpread, ByVal sheetIndex As Integer, ByVal column As Integer, ByVal headerText As String)
            If spread Is Nothing OrElse sheetIndex < 0 OrElse sheetIndex >= spread.Sheets.Count Then Return
            Dim sheet As SheetView = spread.Sheets(sheetIndex)
            ' Bad arguments or an empty sheet end silently, before any dialog appears.
            If column < 0 OrElse column >= sheet.ColumnCount OrElse sheet.RowCount = 0 Then Return

            Dim text As String = pelnodexModCommon.myDialog.AskText("검색", Trim(headerText & "") & " 검색", lastSearch)
            ' Cancel (Nothing) or an empty entry ends the search and leaves lastSearch unchanged.
            If String.IsNullOrEmpty(text) Then Return
            lastSearch = text

            ' An active row of -1 starts the search at row 0; Math.Max also clamps any lower
            ' value.
            Dim start As Integer = Math.Max(sheet.ActiveRowIndex, -1) + 1
            For i As Integer = 0 To sheet.RowCount - 1
                ' Mod wraps around. With RowCount 5 and active row 3, the rows checked are 4, 0,
                ' 1, 2, 3, so the active row comes last and repeating a search steps to the next
                ' match.
                Dim r As Integer = (start + i) Mod sheet.RowCount
                ' Case-insensitive ordinal substring match on the displayed Text; & "" turns
                ' Nothing into "".
                If (sheet.Cells(r, column).Text & "").IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    sheet.ActiveRowIndex = r
                    sheet.ActiveColumnIndex = column
                    Return
                End If
            Next
            ' Reached only after every row has been checked.
            pelnodexModCommon.modCommon.Msg("'" & text & "' 을(를) 찾을 수 없습니다.")
        End Sub

        ''' <summary>
        ''' On a column-header click, sorts the active sheet's rows by that column (ascending, then
        ''' descending on the next click of the same column). Whole rows move: values, tags,
        ''' colours, cell types and heights.
        ''' </summary>
        Public Sub SpreadSort(ByVal spread As FpSpread, ByVal e As CellClickEventArgs)
            If spread Is Nothing OrElse e Is Nothing OrElse Not e.ColumnHeader Then Return
            Dim sheet As SheetView = spread.ActiveSheet
            If sheet Is Nothing OrElse e.Column < 0 OrElse e.Column >= sheet.ColumnCount OrElse sheet.RowCount < 2 Then Return

            Dim state As SortState = Nothing
            ' Ascending unless the stored state is this same column and was ascending, so clicks
            ' on one header alternate ascending, descending, ascending; a new column starts
            ' ascending.
            Dim ascending As Boolean = Not (sortStates.TryGetValue(sheet, state) AndAlso state.Column = e.Column AndAlso state.Ascending)
            ' Remove comes first because ConditionalWeakTable.Add throws when the key already
            ' exists.
            sortStates.Remove(sheet)
            sortStates.Add(sheet, New SortState With {.Column = e.Column, .Ascending = ascending})

            ' Every row is snapshotted before any is written, because Put overwrites rows in
            ' place.
            Dim rows As New List(Of RowCopy)
            For r As Integer = 0 To sheet.RowCount - 1
                rows.Add(New RowCopy(sheet, r, e.Column))
            Next
            Dim ordered As List(Of RowCopy)
            If ascending Then
                ' OrderBy and OrderByDescending are stable, so rows with equal keys keep their
                ' current relative order.
                ordered = rows.OrderBy(Function(x) x, RowCopy.KeyOrder).ToList()
            Else
                ordered = rows.OrderByDescending(Function(x) x, RowCopy.KeyOrder).ToList()
            End If

            Dim active As Integer = sheet.ActiveRowIndex
            For r As Integer = 0 To ordered.Count - 1
                ordered(r).Put(sheet, r)
                ' The active row follows its content: whichever copy came from the old active
                ' index makes its new position active.
                If ordered(r).Row = active Then sheet.ActiveRowIndex = r
            Next
        End Sub

        ''' <summary>
        ''' One row's cells, kept while the rows are re-ordered.
        ''' </summary>
        Private Class RowCopy
            Public ReadOnly Row As Integer
            Private ReadOnly key As String
            Private ReadOnly values, tags, cellTypes As Object()
            Private ReadOnly fores, backs As Color()
            Private ReadOnly height As Single

            Public Sub New(ByVal sheet As SheetView, ByVal row As Integer, ByVal keyColumn As Integer)
                Me.Row = row
                Dim n As Integer = sheet.ColumnCount
                values = New Object(n - 1) {} : tags = New Object(n - 1) {} : cellTypes = New Object(n - 1) {}
                fores = New Color(n - 1) {} : backs = New Color(n - 1) {}
                For c As Integer = 0 To n - 1
                    Dim cell As Cell = sheet.Cells(row, c)
                    values(c) = cell.Value
                    tags(c) = cell.Tag
                    cellTypes(c) = cell.CellType
                    fores(c) = cell.ForeColor
                    backs(c) = cell.BackColor
                Next
                height = sheet.Rows(row).Height
                ' The key is the key column's display text, with Nothing turned into "".
                key = sheet.Cells(row, keyColumn).Text & ""
            End Sub

            Public Sub Put(ByVal sheet As SheetView, ByVal row As Integer)
                For c As Integer = 0 To values.Length - 1
                    Dim cell As Cell = sheet.Cells(row, c)
                    cell.Value = values(c)
                    cell.Tag = tags(c)
                    cell.CellType = cellTypes(c)
                    cell.ForeColor = fores(c)
                    cell.BackColor = backs(c)
                Next
                sheet.Rows(row).Height = height
            End Sub

            ''' <summary>
            ''' Numbers compare as numbers when both keys are numeric, else as text.
            ''' </summary>
            Public Shared ReadOnly KeyOrder As IComparer(Of RowCopy) = System.Collections.Generic.Comparer(Of RowCopy).Create(
                Function(a, b)
                    Dim x, y As Double
                    ' Both keys must parse as invariant floats to compare as numbers, so "9" sorts
                    ' before "10". A pair like "10" and "abc" falls through to a current-culture
                    ' text comparison.
                    If Double.TryParse(a.key, NumberStyles.Float, CultureInfo.InvariantCulture, x) AndAlso
                       Double.TryParse(b.key, NumberStyles.Float, CultureInfo.InvariantCulture, y) Then Return x.CompareTo(y)
                    Return String.Compare(a.key, b.key, StringComparison.CurrentCulture)
                End Function)
        End Class

    End Module

End Namespace
