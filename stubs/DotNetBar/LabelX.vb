' Stand-in for DevComponents DotNetBar LabelX: a WinForms Label, vertically centred, with the designer's
' look properties (FontBold is applied; symbols and background styles are only kept).

Namespace DevComponents.DotNetBar

    Public Class LabelX
        Inherits Label

        Private mFontBold As Boolean
        Private mTextAlignment As StringAlignment = StringAlignment.Near

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property SymbolSize As Single

        Public Property FontBold As Boolean
            Get
                Return mFontBold
            End Get
            Set(value As Boolean)
                mFontBold = value
                ApplyBold()
            End Set
        End Property

        Public Property TextAlignment As StringAlignment
            Get
                Return mTextAlignment
            End Get
            Set(value As StringAlignment)
                mTextAlignment = value
                Select Case value
                    Case StringAlignment.Center : TextAlign = ContentAlignment.MiddleCenter
                    Case StringAlignment.Far : TextAlign = ContentAlignment.MiddleRight
                    Case Else : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            ApplyBold()
        End Sub

        Private Sub ApplyBold()
            If mFontBold AndAlso Not Font.Bold Then Font = New Font(Font, Font.Style Or FontStyle.Bold)
        End Sub
    End Class

End Namespace
