' Stands in for the maker's pelnodexDrawPrint.clsDrawPrint and KindOfPrintPage: a page drawer that divides the
' page into a grid of columns and rows and places text, lines and pictures by grid cells. Written anew on
' System.Drawing.
Imports System.Drawing.Printing

Namespace pelnodexDrawPrint

    ''' <summary>Page kind of a bitmap page.</summary>
    Public Enum KindOfPrintPage
        ''' <summary>An A4 portrait page.</summary>
        ClinicMode
    End Enum

    ''' <summary>
    ''' Draws on a printer page (Set_Position) or on an A4 bitmap (Set_Position_Bmp). Positions are grid cells:
    ''' column 0 is the left edge of the page and column cols its right edge; row 0 the top and row rows the bottom.
    ''' </summary>
    Public Class clsDrawPrint

        ''' <summary>Resolution of bitmap pages, in dots per inch.</summary>
        Private Const BmpDpi As Single = 150

        Private g As Graphics
        Private area As RectangleF
        Private cols As Integer = 100
        Private rows As Integer = 150
        Private curFont As New System.Drawing.Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular, GraphicsUnit.Point)

        Private bmpPage As Bitmap
        Private bmpLandscape As Boolean
        ' Set when Bmp has been read: the next drawing starts a new page, so a page once handed out stays as it was.
        Private bmpTaken As Boolean

        ''' <summary>
        ''' Draws on the printer page of e. The grid covers the whole sheet (PageBounds); offX and offY move
        ''' everything right and down, in hundredths of an inch.
        ''' </summary>
        Public Sub Set_Position(ByVal e As PrintPageEventArgs, ByVal cols As Integer, ByVal rows As Integer, ByVal offX As Single, ByVal offY As Single)
            bmpPage = Nothing
            g = e.Graphics
            ' In points: on a printer page Mono places text in points whatever the page unit (hundredths of an inch
            ' by default), so text in a layout rectangle would land 100/72 too far and be clipped away.
            g.PageUnit = GraphicsUnit.Point
            Const toPoints As Single = 72.0F / 100.0F
            SetGrid(cols, rows)
            ' The printer's Graphics starts at the printable corner; taking off the hard margins puts column 0 on the
            ' sheet's edge.
            Dim page As Rectangle = e.PageBounds
            area = New RectangleF((offX - e.PageSettings.HardMarginX) * toPoints, (offY - e.PageSettings.HardMarginY) * toPoints,
                                  page.Width * toPoints, page.Height * toPoints)
            SetQuality()
        End Sub

        ''' <summary>
        ''' Draws into a new white A4 bitmap (portrait, or landscape when landscape is True), read through Bmp.
        ''' </summary>
        Public Sub Set_Position_Bmp(ByVal kind As KindOfPrintPage, ByVal cols As Integer, ByVal rows As Integer, ByVal landscape As Boolean)
            SetGrid(cols, rows)
            bmpLandscape = landscape
            NewBmpPage()
        End Sub

        ''' <summary>
        ''' The bitmap page drawn so far. Drawing after reading it starts a new blank page, so each page read here
        ''' is a separate bitmap.
        ''' </summary>
        Public ReadOnly Property Bmp As Bitmap
            Get
                bmpTaken = bmpPage IsNot Nothing
                Return bmpPage
            End Get
        End Property

        ''' <summary>
        ''' Sets the font of the following text; the arguments are those of System.Drawing.Font's constructor. A
        ''' family the machine lacks is replaced by a Korean one when there is one.
        ''' </summary>
        Public Sub Font(ByVal name As String, ByVal size As Single, ByVal style As FontStyle, ByVal unit As GraphicsUnit, ByVal charSet As Byte, ByVal vertical As Boolean)
            Dim f As New System.Drawing.Font(name, size, style, unit, charSet, vertical)
            If Not String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then
                Dim korean As String = KoreanFamily()
                If korean <> "" Then
                    f.Dispose()
                    f = New System.Drawing.Font(korean, size, style, unit, charSet, vertical)
                End If
            End If
            curFont = f
        End Sub

        ''' <summary>
        ''' Writes text (Nothing writes nothing) in the cells rowTop..rowBottom × colLeft..colRight, vertically centred,
        ''' aligned "L" left, "C" centre or "R" right, on one line per line of text, cut at the cells' edge.
        ''' </summary>
        Public Sub myCelText_ForVB(ByVal text As String, ByVal rowTop As Single, ByVal rowBottom As Single, ByVal colLeft As Single, ByVal colRight As Single, ByVal align As String)
            If String.IsNullOrEmpty(text) Then Return
            Dim target As Graphics = Canvas()
            If target Is Nothing Then Return
            Using fmt As New StringFormat(StringFormatFlags.NoWrap)
                Select Case UCase(Trim(align))
                    Case "C" : fmt.Alignment = StringAlignment.Center
                    Case "R" : fmt.Alignment = StringAlignment.Far
                    Case Else : fmt.Alignment = StringAlignment.Near
                End Select
                fmt.LineAlignment = StringAlignment.Center
                fmt.Trimming = StringTrimming.None
                target.DrawString(text, curFont, Brushes.Black, Cells(rowTop, rowBottom, colLeft, colRight), fmt)
            End Using
        End Sub

        ''' <summary>
        ''' Draws the rectangle from (colLeft, rowTop) to (colRight, rowBottom); when the two rows or the two columns
        ''' are equal it is a line.
        ''' </summary>
        Public Sub myDrawBox(ByVal colLeft As Single, ByVal rowTop As Single, ByVal colRight As Single, ByVal rowBottom As Single)
            Dim target As Graphics = Canvas()
            If target Is Nothing Then Return
            Dim r As RectangleF = Cells(rowTop, rowBottom, colLeft, colRight)
            If r.Width = 0 OrElse r.Height = 0 Then
                target.DrawLine(Pens.Black, r.Left, r.Top, r.Right, r.Bottom)
            Else
                target.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
            End If
        End Sub

        ''' <summary>
        ''' Draws img (Nothing draws nothing) as large as fits in the cells, keeping its proportions, centred.
        ''' </summary>
        Public Sub myDrawPic(ByVal img As Image, ByVal rowTop As Single, ByVal rowBottom As Single, ByVal colLeft As Single, ByVal colRight As Single)
            If img Is Nothing Then Return
            Dim target As Graphics = Canvas()
            If target Is Nothing Then Return
            Dim r As RectangleF = Cells(rowTop, rowBottom, colLeft, colRight)
            If r.Width <= 0 OrElse r.Height <= 0 OrElse img.Width <= 0 OrElse img.Height <= 0 Then Return
            Dim scale As Single = Math.Min(r.Width / img.Width, r.Height / img.Height)
            Dim w As Single = img.Width * scale
            Dim h As Single = img.Height * scale
            target.DrawImage(img, r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h)
        End Sub

        Private Sub SetGrid(ByVal cols As Integer, ByVal rows As Integer)
            Me.cols = Math.Max(cols, 1)
            Me.rows = Math.Max(rows, 1)
        End Sub

        Private Sub NewBmpPage()
            ' A4 is 210 × 297 mm.
            Dim w As Integer = CInt(210 / 25.4 * BmpDpi)
            Dim h As Integer = CInt(297 / 25.4 * BmpDpi)
            If bmpLandscape Then
                Dim t As Integer = w : w = h : h = t
            End If
            If g IsNot Nothing AndAlso bmpPage IsNot Nothing Then g.Dispose()
            bmpPage = New Bitmap(w, h)
            bmpPage.SetResolution(BmpDpi, BmpDpi)
            g = Graphics.FromImage(bmpPage)
            g.Clear(Color.White)
            area = New RectangleF(0, 0, w, h)
            bmpTaken = False
            SetQuality()
        End Sub

        Private Sub SetQuality()
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        End Sub

        ''' <summary>The Graphics to draw on; on a bitmap whose page was handed out, a fresh page.</summary>
        Private Function Canvas() As Graphics
            If bmpPage IsNot Nothing AndAlso bmpTaken Then NewBmpPage()
            Return g
        End Function

        Private Function Cells(ByVal rowTop As Single, ByVal rowBottom As Single, ByVal colLeft As Single, ByVal colRight As Single) As RectangleF
            Dim cw As Single = area.Width / cols
            Dim rh As Single = area.Height / rows
            Return RectangleF.FromLTRB(area.X + colLeft * cw, area.Y + rowTop * rh, area.X + colRight * cw, area.Y + rowBottom * rh)
        End Function

        Private Shared koreanName As String

        ''' <summary>The first installed family that has Korean letters, or "".</summary>
        Private Shared Function KoreanFamily() As String
            If koreanName Is Nothing Then
                koreanName = ""
                For Each name As String In {"Malgun Gothic", "Dotum", "Gulim", "NanumGothic", "NanumBarunGothic", "Noto Sans CJK KR", "UnDotum"}
                    Using f As New System.Drawing.Font(name, 10)
                        If String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase) Then koreanName = name : Exit For
                    End Using
                Next
            End If
            Return koreanName
        End Function

    End Class

End Namespace
