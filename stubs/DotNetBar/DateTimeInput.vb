' Stand-in for DevComponents.Editors.DateTimeAdv DateTimeInput: a date or time box that can be empty. It hosts a
' TextBox the user types into (committed on Enter or when leaving it; Up/Down step a day, or a minute for time
' inputs) and, when the designer shows ButtonDropDown, a button (or Alt+Down) opening a month calendar
' (ButtonDropDownClick before it opens, PopupClose when it closes); a visible ButtonCustom shows its Text on a
' button raising ButtonCustomClick.
' Text reads "" when empty, else the value as yyyy-MM-dd, or as CustomFormat when Format = Custom; setting Text
' parses yyyy-MM-dd, HH:mm, HH:mm:ss and the current culture's date text into Value. ValueChanged is raised on
' every change of Value, except inside BeginInit/EndInit.

Imports System.ComponentModel
Imports System.Globalization
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors.DateTimeAdv

    Public Class DateTimeInput
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd", "yyyyMMdd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss"}
        Private Shared ReadOnly TimeFormats As String() = {"HH:mm", "HH:mm:ss", "H:mm", "H:mm:ss", "HHmm", "HHmmss"}

        Private ReadOnly box As New TextBox()
        Private ReadOnly dropButton As New Button()
        Private ReadOnly customButton As New Button()
        Private calendar As System.Windows.Forms.MonthCalendar
        Private popup As ToolStripDropDown
        Private mValue As Date
        Private mEmpty As Boolean = True
        Private mFormat As eDateTimePickerFormat = eDateTimePickerFormat.Short
        Private mCustomFormat As String = ""
        Private mInputAlignment As eHorizontalAlignment = eHorizontalAlignment.Left
        Private initializing As Boolean

        Public Event ValueChanged As EventHandler
        Public Event ButtonCustomClick As EventHandler
        Public Event ButtonDropDownClick As CancelEventHandler
        Public Event PopupClose As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            box.Dock = DockStyle.Fill
            dropButton.Dock = DockStyle.Right
            dropButton.Width = 18
            dropButton.TabStop = False
            dropButton.Visible = False
            Controls.Add(box)
            Controls.Add(dropButton)
            customButton.Dock = DockStyle.Right
            customButton.TabStop = False
            customButton.Visible = False
            Controls.Add(customButton)
            AddHandler customButton.Click, Sub(s, e) RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
            AddHandler box.Leave, AddressOf Box_Leave
            AddHandler box.KeyDown, AddressOf Box_KeyDown
            AddHandler dropButton.Click, AddressOf DropButton_Click
            AddHandler dropButton.Paint, AddressOf DropButton_Paint
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(120, 21)
            End Get
        End Property

        ' Designer-only settings.
        Public Property AllowEmptyState As Boolean = True
        Public Property AutoAdvance As Boolean
        Public Property AutoSelectDate As Boolean
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public ReadOnly Property ButtonCustom As New InputButtonSettings()
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings()
        Public Property DateTimeSelectorVisibility As eDateTimeSelectorVisibility
        ''' <summary>
        ''' Setting IsPopupCalendarOpen neither opens nor closes the calendar here, and it never
        ''' tracks the popup, unlike DotNetBar, where setting it opens or closes the popup.
        ''' </summary>
        Public Property IsPopupCalendarOpen As Boolean
        ''' <summary>
        ''' MaxDate is only stored, and neither Value nor the calendar is limited by it in this
        ''' stub, unlike DotNetBar, which keeps the value within its MinDate to MaxDate range.
        ''' </summary>
        Public Property MaxDate As Date = New Date(9999, 12, 31)
        Public ReadOnly Property MonthCalendar As New MonthCalendarItem()
        Public Property ShowUpDown As Boolean
        Public Property Style As eDotNetBarStyle

        Public Property Format As eDateTimePickerFormat
            Get
                Return mFormat
            End Get
            Set(value As eDateTimePickerFormat)
                mFormat = value
                ShowText()
            End Set
        End Property

        Public Property CustomFormat As String
            Get
                Return mCustomFormat
            End Get
            Set(value As String)
                mCustomFormat = If(value, "")
                ShowText()
            End Set
        End Property

        Public Property InputHorizontalAlignment As eHorizontalAlignment
            Get
                Return mInputAlignment
            End Get
            Set(value As eHorizontalAlignment)
                mInputAlignment = value
                box.TextAlign = If(value = eHorizontalAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left)
            End Set
        End Property

        ' Date.MinValue while the input is empty.
        Public Property Value As Date
            Get
                Return If(mEmpty, Date.MinValue, mValue)
            End Get
            Set(value As Date)
                SetValue(value, False)
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                If mEmpty Then Return ""
                Return mValue.ToString(DisplayFormat, CultureInfo.InvariantCulture)
            End Get
            Set(value As String)
                Dim parsed As Date
                ' Blank text empties the input even when AllowEmptyState is False, which DotNetBar
                ' does not allow.
                If String.IsNullOrWhiteSpace(value) Then
                    SetValue(Date.MinValue, True)
                ElseIf TryParseText(value.Trim(), parsed) Then
                    SetValue(parsed, False)
                End If
                ShowText()
            End Set
        End Property

        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                MyBase.BackColor = value
                box.BackColor = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return box.Focus()
        End Function

        Protected Overridable Sub OnValueChanged(e As EventArgs)
            RaiseEvent ValueChanged(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            dropButton.Visible = ButtonDropDown.Visible
            customButton.Text = ButtonCustom.Text
            customButton.Width = TextRenderer.MeasureText(ButtonCustom.Text, Font).Width + 8
            customButton.Visible = ButtonCustom.Visible
            ShowText()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            box.Focus()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso popup IsNot Nothing Then popup.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private ReadOnly Property DisplayFormat As String
            Get
                If mFormat = eDateTimePickerFormat.Custom AndAlso mCustomFormat <> "" Then Return mCustomFormat
                ' Short, Long and every format but a non-empty Custom show yyyy-MM-dd in this
                ' stub, whereas DotNetBar, like the WinForms DateTimePicker, uses the current
                ' culture's patterns for them.
                Return "yyyy-MM-dd"
            End Get
        End Property

        Private ReadOnly Property IsTimeInput As Boolean
            Get
                Return mFormat = eDateTimePickerFormat.Custom AndAlso mCustomFormat <> "" AndAlso
                       mCustomFormat.IndexOfAny({"d"c, "M"c, "y"c}) < 0
            End Get
        End Property

        Private Sub SetValue(d As Date, empty As Boolean)
            Dim changed As Boolean = (empty <> mEmpty) OrElse (Not empty AndAlso d <> mValue)
            mEmpty = empty
            mValue = If(empty, Date.MinValue, d)
            ShowText()
            If changed AndAlso Not initializing Then OnValueChanged(EventArgs.Empty)
        End Sub

        ' A time alone keeps the current date (today when empty).
        Private Function TryParseText(s As String, ByRef result As Date) As Boolean
            Dim t As Date
            If Date.TryParseExact(s, TimeFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then
                result = If(mEmpty, Date.Today, mValue.Date).Add(t.TimeOfDay)
                Return True
            End If
            Return Date.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, result) OrElse
                   Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, result) OrElse
                   Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Private Sub ShowText()
            If box IsNot Nothing Then box.Text = Text   ' the base constructor may run before the fields exist
        End Sub

        Private Sub CommitTyped()
            If box.Text <> Text Then Text = box.Text
        End Sub

        Private Sub Box_Leave(sender As Object, e As EventArgs)
            CommitTyped()
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                CommitTyped()
            ElseIf e.Alt AndAlso e.KeyCode = Keys.Down AndAlso dropButton.Visible Then
                e.Handled = True
                ShowCalendar()
            ElseIf Not e.Alt AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) Then
                e.Handled = True
                CommitTyped()
                Dim stepSign As Integer = If(e.KeyCode = Keys.Up, 1, -1)
                Dim start As Date = If(mEmpty, Date.Now, mValue)
                Try
                    ' Up and Down always move the whole value by one day, or one minute for time
                    ' inputs, while DotNetBar steps whichever date or time part holds the caret.
                    Value = If(IsTimeInput, start.AddMinutes(stepSign), start.AddDays(stepSign))
                Catch ex As ArgumentOutOfRangeException
                End Try
                box.SelectAll()
            End If
        End Sub

        Private Sub DropButton_Click(sender As Object, e As EventArgs)
            ShowCalendar()
        End Sub

        Private Sub DropButton_Paint(sender As Object, e As PaintEventArgs)
            Dim cx As Integer = dropButton.Width \ 2
            Dim cy As Integer = dropButton.Height \ 2
            Dim arrow As Point() = {New Point(cx - 4, cy - 2), New Point(cx + 4, cy - 2), New Point(cx, cy + 2)}
            Using b As New SolidBrush(If(Enabled, SystemColors.ControlText, SystemColors.GrayText))
                e.Graphics.FillPolygon(b, arrow)
            End Using
        End Sub

        Private Sub ShowCalendar()
            CommitTyped()
            Dim ce As New CancelEventArgs()
            RaiseEvent ButtonDropDownClick(Me, ce)
            If ce.Cancel Then Return
            If popup Is Nothing Then
                calendar = New System.Windows.Forms.MonthCalendar() With {.MaxSelectionCount = 1}
                Dim host As New ToolStripControlHost(calendar) With {.Margin = Padding.Empty, .Padding = Padding.Empty}
                popup = New ToolStripDropDown() With {.Padding = Padding.Empty}
                popup.Items.Add(host)
                AddHandler calendar.DateSelected, AddressOf Calendar_DateSelected
                AddHandler popup.Closed, Sub(s, e) RaiseEvent PopupClose(Me, EventArgs.Empty)
            End If
            Dim shown As Date = If(mEmpty, Date.Today, mValue.Date)
            If shown > calendar.MaxDate Then shown = calendar.MaxDate
            If shown < calendar.MinDate Then shown = calendar.MinDate
            calendar.SetDate(shown)
            popup.Show(Me, New Point(0, Height))
        End Sub

        Private Sub Calendar_DateSelected(sender As Object, e As DateRangeEventArgs)
            popup.Close()
            Value = e.Start.Date
            box.Focus()
            box.SelectAll()
        End Sub
    End Class

End Namespace
