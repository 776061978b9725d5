' Stand-in for DevComponents DotNetBar Bar and its items (BaseItem, LabelItem, ProgressBarItem): a plain strip
' control holding the designer's items; the code never touches them, so nothing is drawn for them.

Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Class Bar
        Inherits Control
        Implements ISupportInitialize

        Public Property AntiAlias As Boolean
        Public Property IsMaximized As Boolean
        Public ReadOnly Property Items As New List(Of BaseItem)()
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BaseItem
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class LabelItem
        Inherits BaseItem
    End Class

    Public Class ProgressBarItem
        Inherits BaseItem

        Public ReadOnly Property BackStyle As New ElementStyle()
        Public Property BeginGroup As Boolean
        Public Property ChunkGradientAngle As Single
        Public Property ItemAlignment As eItemAlignment
        Public Property MenuVisibility As eMenuVisibility
        Public Property RecentlyUsed As Boolean
        Public Property Width As Integer
    End Class

End Namespace
