' Stands in for FarPoint Spread printing (FarPoint.Win.Spread.PrintInfo, PrintMargin, FpSpread.PrintSheet): lays a
' sheet's visible cells out on pages of a System.Drawing.Printing.PrintDocument, under a page header written with the
' Spread header control codes.

Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text
Imports CT = FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread
    ' Page margins in hundredths of an inch.
    Public Class PrintMargin
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    Public Class PrintInfo
        ' Page header text with control codes: /fn"face" /fz"size" /fb0|1 /fi0|1 /fu0|1 /fk0|1 (bold, italic,
        ' underline, strike-through), /fsN save the font in slot N, /fN recall it, /l /c /r left/centre/right part,
        ' /n new line, /p page number, /pc page count, // a "/". Any other "/" is printed as it is.
        Public Property Header As String = ""
        Public Property Margin As New PrintMargin()
        Public Property Orientation As PrintOrientation = PrintOrientation.Auto
        ' The printer's name; "" prints on the default printer.
        Public Property Printer As String = ""
        ''' <summary>
        ''' PrintType is never read here, so every page is printed, whereas Spread prints only the
        ''' current page, a page range or a cell range when asked to.
        ''' </summary>
        Public Property PrintType As PrintType = PrintType.All
        Public Property ShowGrid As Boolean = True
        ''' <summary>
        ''' Only Show prints row headers here, so Inherit (Spread's usual setting, which follows
        ''' whether the sheet shows its row header) and Hide both leave them out.
        ''' </summary>
        Public Property ShowRowHeader As PrintHeader = PrintHeader.Show
        Public Property ShowShadows As Boolean = True
        ' Shrinks the sheet to the page width when it is wider.
        Public Property UseSmartPrint As Boolean
    End Class

    Friend NotInheritable Class SheetPrinter
        ' Pages are drawn in points (GraphicsUnit.Point, which Mono's printing honours for text and lines alike):
        ' screen pixels and hundredths of an inch to points.
        Private Const PxToPage As Single = 72.0F / 96.0F
        Private Const HundredthsToPage As Single = 0.72F
        ' Space between the page header and the grid, in points.
        Private Const HeaderGap As Single = 8
        Private Const RowHeaderWidthPx As Single = 40

        Private Enum RunKind
            Text
            PageNumber
            PageCount
        End Enum

        Private Structure FontSpec
            Public Name As String
            Public Size As Single
            Public Bold, Italic, Underline, Strike As Boolean

            Public ReadOnly Property Key As String
                Get
                    Return String.Join("|", Name, Size.ToString(CultureInfo.InvariantCulture), Bold, Italic, Underline, Strike)
                End Get
            End Property
        End Structure

        Private Class Run
            Public Text As String
            Public Font As FontSpec
            Public Kind As RunKind
        End Class

        Private Class PrintLine
            Public ReadOnly Parts As List(Of Run)() = {New List(Of Run)(), New List(Of Run)(), New List(Of Run)()}
            Public EndFont As FontSpec
        End Class

        Private ReadOnly _sheet As SheetView
        Private ReadOnly _info As PrintInfo
        Private ReadOnly _baseFont As Font
        Private ReadOnly _lines As List(Of PrintLine)
        Private ReadOnly _fonts As New Dictionary(Of String, Font)()
        Private _columns As List(Of Integer)
        Private _pages As List(Of Integer()) ' first row, row count
        Private _headerHeight, _scale As Single
        Private _page As Integer

        Private Sub New(sheet As SheetView, font As Font)
            _sheet = sheet
            _info = If(sheet.PrintInfo, New PrintInfo())
            _baseFont = If(font, Control.DefaultFont)
            _lines = ParseHeader(_info.Header)
        End Sub

        Friend Shared Function CreateDocument(sheet As SheetView, font As Font) As PrintDocument
            Dim p As New SheetPrinter(sheet, font)
            Dim doc As New PrintDocument() With {.DocumentName = sheet.SheetName}
            If p._info.Printer <> "" Then doc.PrinterSettings.PrinterName = p._info.Printer
            Select Case p._info.Orientation
                Case PrintOrientation.Landscape : doc.DefaultPageSettings.Landscape = True
                Case PrintOrientation.Portrait : doc.DefaultPageSettings.Landscape = False
            End Select
            Dim m = If(p._info.Margin, New PrintMargin())
            doc.DefaultPageSettings.Margins = New Margins(m.Left, m.Right, m.Top, m.Bottom)
            AddHandler doc.BeginPrint, Sub(s, e)
                                           p._page = 0
                                           p._pages = Nothing
                                       End Sub
            AddHandler doc.PrintPage, AddressOf p.PrintPage
            AddHandler doc.EndPrint, Sub(s, e) p.ReleaseFonts()
            AddHandler doc.Disposed, Sub(s, e) p.ReleaseFonts()
            Return doc
        End Function

#Region "Header codes"
        ''' <summary>
        ''' Header codes the stub does not parse, such as Spread's date and time codes (/ds, /dl,
        ''' /ts, /tl), reach the fall-through below and print as literal text; Spread would replace
        ''' them with the date or time.
        ''' </summary>
        Private Function ParseHeader(text As String) As List(Of PrintLine)
            Dim s = If(text, "")
            Dim cur As New FontSpec With {.Name = _baseFont.Name, .Size = _baseFont.SizeInPoints}
            Dim slots As New Dictionary(Of Char, FontSpec)()
            Dim lines As New List(Of PrintLine)()
            Dim line As New PrintLine()
            Dim part = 0
            Dim buf As New StringBuilder()
            Dim flush = Sub()
                            If buf.Length > 0 Then line.Parts(part).Add(New Run With {.Text = buf.ToString(), .Font = cur})
                            buf.Clear()
                        End Sub
            Dim i = 0
            While i < s.Length
                If s(i) <> "/"c OrElse i = s.Length - 1 Then
                    buf.Append(s(i))
                    i += 1
                    Continue While
                End If
                Dim code = s(i + 1)
                Dim arg = If(i + 2 < s.Length, s(i + 2), ChrW(0))
                Dim arg2 = If(i + 3 < s.Length, s(i + 3), ChrW(0))
                Select Case code
                    Case "/"c
                        buf.Append("/"c)
                        i += 2
                        Continue While
                    Case "n"c
                        flush()
                        line.EndFont = cur
                        lines.Add(line)
                        line = New PrintLine()
                        i += 2
                        Continue While
                    Case "l"c, "c"c, "r"c
                        flush()
                        part = "lcr".IndexOf(code)
                        i += 2
                        Continue While
                    Case "p"c
                        flush()
                        Dim count = arg = "c"c
                        line.Parts(part).Add(New Run With {.Text = "", .Font = cur, .Kind = If(count, RunKind.PageCount, RunKind.PageNumber)})
                        i += If(count, 3, 2)
                        Continue While
                    Case "f"c
                        If (arg = "n"c OrElse arg = "z"c) AndAlso arg2 = """"c Then
                            Dim close = s.IndexOf(""""c, i + 4)
                            If close > 0 Then
                                flush()
                                Dim v = s.Substring(i + 4, close - i - 4)
                                Dim size As Single
                                If arg = "n"c Then
                                    cur.Name = v
                                ElseIf Single.TryParse(v, NumberStyles.Float, CultureInfo.InvariantCulture, size) AndAlso size > 0 Then
                                    cur.Size = size
                                End If
                                i = close + 1
                                Continue While
                            End If
                        ElseIf "biuk".IndexOf(arg) >= 0 AndAlso (arg2 = "0"c OrElse arg2 = "1"c) Then
                            flush()
                            Dim isOn = arg2 = "1"c
                            Select Case arg
                                Case "b"c : cur.Bold = isOn
                                Case "i"c : cur.Italic = isOn
                                Case "u"c : cur.Underline = isOn
                                Case "k"c : cur.Strike = isOn
                            End Select
                            i += 4
                            Continue While
                        ElseIf arg = "s"c AndAlso Char.IsDigit(arg2) Then
                            flush()
                            slots(arg2) = cur
                            i += 4
                            Continue While
                        ElseIf Char.IsDigit(arg) Then
                            flush()
                            If slots.ContainsKey(arg) Then cur = slots(arg)
                            i += 3
                            Continue While
                        End If
                End Select
                ' Not a control code: the "/" is text.
                buf.Append("/"c)
                i += 1
            End While
            flush()
            line.EndFont = cur
            If line.Parts.Any(Function(p) p.Count > 0) Then lines.Add(line)
            Return lines
        End Function

        Private Function GetFont(spec As FontSpec) As Font
            Dim f As Font = Nothing
            If _fonts.TryGetValue(spec.Key, f) Then Return f
            Dim style = FontStyle.Regular
            If spec.Bold Then style = style Or FontStyle.Bold
            If spec.Italic Then style = style Or FontStyle.Italic
            If spec.Underline Then style = style Or FontStyle.Underline
            If spec.Strike Then style = style Or FontStyle.Strikeout
            Try
                f = New Font(spec.Name, spec.Size, style, GraphicsUnit.Point)
            Catch ex As ArgumentException
                f = New Font(_baseFont.FontFamily, spec.Size, style, GraphicsUnit.Point)
            End Try
            _fonts(spec.Key) = f
            Return f
        End Function

        Private Sub ReleaseFonts()
            For Each f In _fonts.Values
                f.Dispose()
            Next
            _fonts.Clear()
        End Sub

        Private Function RunText(r As Run) As String
            Select Case r.Kind
                Case RunKind.PageNumber : Return (_page + 1).ToString()
                Case RunKind.PageCount : Return If(_pages Is Nothing, 1, _pages.Count).ToString()
                Case Else : Return r.Text
            End Select
        End Function

        Private Function LineHeight(g As Graphics, line As PrintLine) As Single
            Dim h = GetFont(line.EndFont).GetHeight(g)
            Dim any = False
            For Each p In line.Parts
                For Each r In p
                    Dim fh = GetFont(r.Font).GetHeight(g)
                    If Not any OrElse fh > h Then h = fh
                    any = True
                Next
            Next
            Return h
        End Function

        ' Draws the header lines from the top of area; returns their height.
        Private Function DrawHeader(g As Graphics, area As RectangleF, draw As Boolean) As Single
            Dim y = area.Top
            Using fmt = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
                fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces Or StringFormatFlags.NoWrap
                For Each line In _lines
                    Dim h = LineHeight(g, line)
                    If draw Then
                        For p = 0 To 2
                            Dim widths As New List(Of Single)()
                            Dim total = 0.0F
                            For Each r In line.Parts(p)
                                Dim w = g.MeasureString(RunText(r), GetFont(r.Font), PointF.Empty, fmt).Width
                                widths.Add(w)
                                total += w
                            Next
                            Dim x = If(p = 0, area.Left, If(p = 1, area.Left + (area.Width - total) / 2, area.Right - total))
                            For k = 0 To line.Parts(p).Count - 1
                                Dim r = line.Parts(p)(k)
                                Dim f = GetFont(r.Font)
                                g.DrawString(RunText(r), f, Brushes.Black, x, y + h - f.GetHeight(g), fmt)
                                x += widths(k)
                            Next
                        Next
                    End If
                    y += h
                Next
            End Using
            Return y - area.Top
        End Function
#End Region

#Region "Pages"
        Private ReadOnly Property ShowRowHeader As Boolean
            Get
                Return _info.ShowRowHeader = PrintHeader.Show
            End Get
        End Property

        Private Function GridWidth() As Single
            Dim w = If(ShowRowHeader, RowHeaderWidthPx, 0)
            For Each c In _columns
                w += _sheet.Columns(c).Width
            Next
            Return w * PxToPage
        End Function

        Private Function HeaderRowHeight() As Single
            Return _sheet.ColumnHeader.Rows.Get(0).Height * PxToPage
        End Function

        ''' <summary>
        ''' Pages break only between rows: columns wider than the page run past its edge unless
        ''' UseSmartPrint shrinks them, whereas Spread carries such columns onto further pages.
        ''' </summary>
        Private Sub Paginate(g As Graphics, area As RectangleF)
            _columns = New List(Of Integer)()
            For c = 0 To _sheet.ColumnCount - 1
                If _sheet.Columns(c).Visible Then _columns.Add(c)
            Next
            _headerHeight = DrawHeader(g, area, False) + HeaderGap
            Dim width = GridWidth()
            _scale = If(_info.UseSmartPrint AndAlso width > area.Width AndAlso width > 0, area.Width / width, 1.0F)
            Dim room = Math.Max(1.0F, (area.Height - _headerHeight) / _scale - HeaderRowHeight())
            _pages = New List(Of Integer())()
            Dim first = 0
            Dim used = 0.0F
            For r = 0 To _sheet.RowCount - 1
                Dim h = _sheet.GetRowHeight(r) * PxToPage
                If r > first AndAlso used + h > room Then
                    _pages.Add({first, r - first})
                    first = r
                    used = 0
                End If
                used += h
            Next
            _pages.Add({first, _sheet.RowCount - first})
        End Sub

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g = e.Graphics
            g.PageUnit = GraphicsUnit.Point
            g.TranslateTransform(-e.PageSettings.HardMarginX * HundredthsToPage, -e.PageSettings.HardMarginY * HundredthsToPage)
            Dim m = e.MarginBounds
            Dim area As New RectangleF(m.Left * HundredthsToPage, m.Top * HundredthsToPage, m.Width * HundredthsToPage, m.Height * HundredthsToPage)
            If _pages Is Nothing Then Paginate(g, area)

            DrawHeader(g, area, True)
            Dim state = g.Save()
            g.TranslateTransform(area.Left, area.Top + _headerHeight)
            g.ScaleTransform(_scale, _scale)
            DrawGrid(g, _pages(_page)(0), _pages(_page)(1))
            g.Restore(state)

            _page += 1
            e.HasMorePages = _page < _pages.Count
        End Sub

        Private Sub DrawGrid(g As Graphics, firstRow As Integer, rowCount As Integer)
            ' Every cell, caption and row number is printed in the one font given to
            ' CreateDocument, whereas Spread prints each cell in the font of its own style.
            Dim font = _baseFont
            Dim headerH = HeaderRowHeight()
            Dim rowHeaderW = If(ShowRowHeader, RowHeaderWidthPx * PxToPage, 0)
            Using gridPen As New Pen(Color.DarkGray, 1), fmt As New StringFormat(), headBack As New SolidBrush(Color.FromArgb(235, 235, 235))
                fmt.Trimming = StringTrimming.Character

                ' Column header row.
                Dim x = 0.0F
                If ShowRowHeader Then
                    DrawBox(g, New RectangleF(0, 0, rowHeaderW, headerH), headBack, gridPen)
                    x = rowHeaderW
                End If
                For Each c In _columns
                    Dim col = _sheet.Columns(c)
                    Dim w = col.Width * PxToPage
                    Dim rect As New RectangleF(x, 0, w, headerH)
                    DrawBox(g, rect, headBack, gridPen)
                    SetFormat(fmt, CellHorizontalAlignment.Center, CellVerticalAlignment.Center, True)
                    g.DrawString(col.Label, font, Brushes.Black, Inset(rect), fmt)
                    x += w
                Next

                ' Rows.
                Dim y = headerH
                For r = firstRow To firstRow + rowCount - 1
                    Dim h = _sheet.GetRowHeight(r) * PxToPage
                    x = 0
                    If ShowRowHeader Then
                        Dim rect As New RectangleF(0, y, rowHeaderW, h)
                        DrawBox(g, rect, headBack, gridPen)
                        SetFormat(fmt, CellHorizontalAlignment.Center, CellVerticalAlignment.Center, False)
                        g.DrawString((r + 1).ToString(), font, Brushes.Black, Inset(rect), fmt)
                        x = rowHeaderW
                    End If
                    For Each c In _columns
                        Dim col = _sheet.Columns(c)
                        Dim w = col.Width * PxToPage
                        DrawCell(g, New RectangleF(x, y, w, h), r, c, font, fmt)
                        If _info.ShowGrid Then g.DrawRectangle(gridPen, x, y, w, h)
                        x += w
                    Next
                    y += h
                Next
            End Using
        End Sub

        Private Sub DrawCell(g As Graphics, rect As RectangleF, row As Integer, column As Integer, font As Font, fmt As StringFormat)
            Dim cell = _sheet.Cells(row, column)
            Dim back = cell.BackColor
            If Not back.IsEmpty Then
                Using b As New SolidBrush(back)
                    g.FillRectangle(b, rect)
                End Using
            End If
            Dim fore = cell.ForeColor
            If fore.IsEmpty Then fore = If(_sheet.DefaultStyle.ForeColor.IsEmpty, Color.Black, _sheet.DefaultStyle.ForeColor)
            Dim col = _sheet.Columns(column)
            Dim type = _sheet.GetEffectiveCellType(row, column)
            Select Case True
                Case TypeOf type Is CT.EmptyCellType
                Case TypeOf type Is CT.CheckBoxCellType
                    Dim size = Math.Min(12.0F, Math.Min(rect.Width, rect.Height) - 4)
                    Dim box As New RectangleF(rect.Left + (rect.Width - size) / 2, rect.Top + (rect.Height - size) / 2, size, size)
                    Using p As New Pen(fore, 1)
                        g.DrawRectangle(p, box.X, box.Y, box.Width, box.Height)
                        Dim v = cell.Value
                        Dim isChecked = TypeOf v Is Boolean AndAlso CBool(v)
                        If isChecked Then
                            g.DrawLines(p, {New PointF(box.Left + size * 0.2F, box.Top + size * 0.5F), New PointF(box.Left + size * 0.42F, box.Bottom - size * 0.2F),
                                            New PointF(box.Right - size * 0.15F, box.Top + size * 0.2F)})
                        End If
                    End Using
                Case Else
                    Dim text = If(TypeOf type Is CT.ButtonCellType, DirectCast(type, CT.ButtonCellType).Text, cell.Text)
                    Dim tt = TryCast(type, CT.TextCellType)
                    SetFormat(fmt, col.HorizontalAlignment, col.VerticalAlignment, tt IsNot Nothing AndAlso (tt.WordWrap OrElse tt.Multiline))
                    Using b As New SolidBrush(fore)
                        g.DrawString(text, font, b, Inset(rect), fmt)
                    End Using
            End Select
        End Sub

        Private Shared Sub DrawBox(g As Graphics, rect As RectangleF, back As Brush, pen As Pen)
            g.FillRectangle(back, rect)
            g.DrawRectangle(pen, rect.X, rect.Y, rect.Width, rect.Height)
        End Sub

        Private Shared Function Inset(rect As RectangleF) As RectangleF
            Return RectangleF.Inflate(rect, -2, -1)
        End Function

        Private Shared Sub SetFormat(fmt As StringFormat, h As CellHorizontalAlignment, v As CellVerticalAlignment, wrap As Boolean)
            fmt.Alignment = If(h = CellHorizontalAlignment.Center, StringAlignment.Center, If(h = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Near))
            fmt.LineAlignment = If(v = CellVerticalAlignment.Top, StringAlignment.Near, If(v = CellVerticalAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))
            fmt.FormatFlags = If(wrap, 0, StringFormatFlags.NoWrap)
        End Sub
#End Region
    End Class
End Namespace
