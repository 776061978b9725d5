' Stand-in for the DevComponents DotNetBar panels: PanelEx (a Panel that shows its Text with its ItemStyle),
' ExpandablePanel (PanelEx with a fixed title bar showing TitleText; never collapses) and Controls.GroupPanel
' (a framed Panel with a caption showing Text; child coordinates start below the caption, as in the designer).

Namespace DevComponents.DotNetBar

    Public Class PanelEx
        Inherits Panel

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Property CanvasColor As Color
        ''' <summary>
        ''' CanvasColor, ColorSchemeStyle and DisabledBackColor are only stored and never read here,
        ''' whereas DotNetBar's PanelEx uses them when it draws.
        ''' </summary>
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ItemStyle()

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            PaintItemStyle(e.Graphics, ClientRectangle, Style, Text, Font)
        End Sub

        ' Fills, frames and labels a rectangle as an ItemStyle describes it (explicit colours only).
        Protected Sub PaintItemStyle(g As Graphics, rect As Rectangle, st As ItemStyle, text As String, defaultFont As Font)
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            ' Only BackColor1.Color is painted, as one solid fill; BackColor2 and GradientAngle
            ' are ignored, unlike DotNetBar, which blends BackColor1 into BackColor2 at that
            ' angle.
            Dim back As Color = st.BackColor1.Color
            If Not back.IsEmpty AndAlso back.A > 0 Then
                Using b As New SolidBrush(back)
                    g.FillRectangle(b, rect)
                End Using
            End If
            Select Case st.Border
                Case eBorderType.SingleLine
                    Dim c As Color = If(st.BorderColor.Color.IsEmpty, SystemColors.ControlDark, st.BorderColor.Color)
                    ControlPaint.DrawBorder(g, rect, c, ButtonBorderStyle.Solid)
                Case eBorderType.RaisedInner
                    ControlPaint.DrawBorder3D(g, rect, Border3DStyle.RaisedInner)
            End Select
            If String.IsNullOrEmpty(text) Then Return
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            Select Case st.Alignment
                Case StringAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                Case StringAlignment.Far : flags = flags Or TextFormatFlags.Right
            End Select
            Dim textRect As New Rectangle(rect.X + st.MarginLeft + 2, rect.Y, rect.Width - st.MarginLeft - 4, rect.Height)
            Dim fore As Color = If(st.ForeColor.Color.IsEmpty, ForeColor, st.ForeColor.Color)
            TextRenderer.DrawText(g, text, If(st.Font, defaultFont), textRect, fore, flags)
        End Sub
    End Class

    Public Class ExpandablePanel
        Inherits PanelEx

        Private Const TitleHeight As Integer = 26
        Private mTitleText As String = ""

        ''' <summary>
        ''' ExpandButtonVisible and HideControlsWhenCollapsed are only stored: no expand button is
        ''' drawn and nothing collapses the panel, whereas DotNetBar's ExpandablePanel folds to its
        ''' title bar when that button is pressed.
        ''' </summary>
        Public Property ExpandButtonVisible As Boolean
        Public Property HideControlsWhenCollapsed As Boolean
        Public ReadOnly Property TitleStyle As New ItemStyle()

        Public Property TitleText As String
            Get
                Return mTitleText
            End Get
            Set(value As String)
                mTitleText = If(value, "")
                Invalidate()
            End Set
        End Property

        ' Docked children stay below the title bar.
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r As Rectangle = MyBase.DisplayRectangle
                Return New Rectangle(r.X, r.Y + TitleHeight, r.Width, Math.Max(0, r.Height - TitleHeight))
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim title As New Rectangle(0, 0, ClientSize.Width, TitleHeight)
            If title.Width <= 0 Then Return
            If TitleStyle.BackColor1.Color.IsEmpty Then
                Using b As New SolidBrush(Color.FromArgb(221, 231, 243))
                    e.Graphics.FillRectangle(b, title)
                End Using
            End If
            Using bold As New Font(Font, FontStyle.Bold)
                PaintItemStyle(e.Graphics, title, TitleStyle, mTitleText, bold)
            End Using
        End Sub
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class GroupPanel
        Inherits Panel

        Private childrenPlaced As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ElementStyle()
        ''' <summary>
        ''' StyleMouseDown and StyleMouseOver are never read, so the panel does not change its look
        ''' on hover or press as DotNetBar's GroupPanel does; of Style, only TextAlignment is used.
        ''' </summary>
        Public ReadOnly Property StyleMouseDown As New ElementStyle()
        Public ReadOnly Property StyleMouseOver As New ElementStyle()

        Private ReadOnly Property CaptionHeight As Integer
            Get
                Return If(String.IsNullOrEmpty(Text), 0, Font.Height + 6)
            End Get
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r As Rectangle = MyBase.DisplayRectangle
                Dim h As Integer = CaptionHeight
                Return New Rectangle(r.X + 1, r.Y + h + 1, Math.Max(0, r.Width - 2), Math.Max(0, r.Height - h - 2))
            End Get
        End Property

        ' The designer places children relative to the area under the caption: move them down once, when the
        ' panel is first shown (their Location is assigned after Controls.Add in InitializeComponent).
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If childrenPlaced Then Return
            childrenPlaced = True
            Dim h As Integer = CaptionHeight
            If h = 0 Then Return
            For Each c As Control In Controls
                If c.Dock = DockStyle.None Then c.Top += h
            Next
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim rect As Rectangle = ClientRectangle
            If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
            Dim h As Integer = CaptionHeight
            If h > 0 Then
                Dim caption As New Rectangle(0, 0, rect.Width, h)
                Using b As New SolidBrush(Color.FromArgb(221, 231, 243))
                    e.Graphics.FillRectangle(b, caption)
                End Using
                Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
                If Style.TextAlignment = eStyleTextAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
                TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, rect.Width - 8, h), ForeColor, flags)
            End If
            ControlPaint.DrawBorder(e.Graphics, rect, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub
    End Class

End Namespace
