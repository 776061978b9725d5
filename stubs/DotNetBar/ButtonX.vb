' Stand-in for DevComponents DotNetBar ButtonX: a WinForms Button; the designer's look properties are kept,
' TextAlignment sets the text alignment.

Namespace DevComponents.DotNetBar

    Public Class ButtonX
        Inherits Button

        Private mTextAlignment As eButtonTextAlignment = eButtonTextAlignment.Center

        Public Property ColorTable As eButtonColor
        Public Property ImagePosition As eImagePosition
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property Symbol As String = ""
        Public Property SymbolColor As Color
        Public Property SymbolSize As Single

        Public Property TextAlignment As eButtonTextAlignment
            Get
                Return mTextAlignment
            End Get
            Set(value As eButtonTextAlignment)
                mTextAlignment = value
                TextAlign = If(value = eButtonTextAlignment.Left, ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter)
            End Set
        End Property
    End Class

    ' Stand-in for DevComponents RoundRectangleShapeDescriptor: only holds the corner size.
    Public Class RoundRectangleShapeDescriptor
        Public Sub New()
        End Sub

        Public Sub New(cornerSize As Integer)
            Me.CornerSize = cornerSize
        End Sub

        Public Property CornerSize As Integer
    End Class

End Namespace
