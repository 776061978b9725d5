' Stand-in for the DevComponents DotNetBar.Controls text inputs: TextBoxX (TextBox; AutoSelectAll and
' PreventEnterBeep work, watermark and input-button settings are only kept), MaskedTextBoxAdv (TextBox, no mask is
' ever set) and RichTextBoxEx (RichTextBox), plus Line (a control drawing a single line).

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox

        Public Property AutoSelectAll As Boolean
        ''' <summary>
        ''' Border and Style are only stored, so the box keeps the plain WinForms TextBox look,
        ''' whereas DotNetBar's TextBoxX draws its border and style from these settings.
        ''' </summary>
        Public ReadOnly Property Border As New ElementStyle()
        Public ReadOnly Property ButtonCustom As New InputButtonSettings()
        Public Property PreventEnterBeep As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property WatermarkBehavior As eWatermarkBehavior
        Public Property WatermarkImageAlignment As ContentAlignment
        Public Property WatermarkText As String = ""

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            If AutoSelectAll Then SelectAll()
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If PreventEnterBeep AndAlso e.KeyChar = ControlChars.Cr Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub
    End Class

    Public Class MaskedTextBoxAdv
        Inherits TextBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class RichTextBoxEx
        Inherits RichTextBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
    End Class

    Public Class Line
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(ForeColor)
                If Width >= Height Then
                    e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
                Else
                    e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
                End If
            End Using
        End Sub
    End Class

End Namespace
