' Stand-in for DevComponents DotNetBar.Controls CheckBoxX: a WinForms CheckBox. With CheckBoxStyle = RadioButton
' it is drawn as a radio button, a click only checks it, and checking it first unchecks the other radio-style
' CheckBoxX of the same parent (each raising CheckedChanged) before raising its own CheckedChanged.

Namespace DevComponents.DotNetBar.Controls

    Public Class CheckBoxX
        Inherits CheckBox

        Private mCheckBoxStyle As eCheckBoxStyle = eCheckBoxStyle.CheckBox

        Public Property CheckValue As String = ""
        Public Property Style As eDotNetBarStyle
        Public ReadOnly Property BackgroundStyle As New ElementStyle()

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return mCheckBoxStyle
            End Get
            Set(value As eCheckBoxStyle)
                mCheckBoxStyle = value
                AutoCheck = Not IsRadio
                Invalidate()
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(value As Color)
                ForeColor = value
            End Set
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Return mCheckBoxStyle = eCheckBoxStyle.RadioButton
            End Get
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If IsRadio Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If IsRadio AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim other As CheckBoxX = TryCast(c, CheckBoxX)
                    If other IsNot Nothing AndAlso other IsNot Me AndAlso other.IsRadio Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        ''' <summary>
        ''' Style and BackgroundStyle play no part in drawing here, unlike DotNetBar, which paints
        ''' the control in the look its Style selects.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not IsRadio Then
                MyBase.OnPaint(e)
                Return
            End If
            OnPaintBackground(e)
            Const Glyph As Integer = 13
            Dim state As ButtonState = If(Checked, ButtonState.Checked, ButtonState.Normal)
            If Not Enabled Then state = state Or ButtonState.Inactive
            ControlPaint.DrawRadioButton(e.Graphics, New Rectangle(0, (Height - Glyph) \ 2, Glyph, Glyph), state)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(Glyph + 3, 0, Width - Glyph - 3, Height),
                                  If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(e.Graphics, ClientRectangle)
        End Sub
    End Class

End Namespace
