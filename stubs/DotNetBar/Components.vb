' Stand-in for DevComponents DotNetBar non-visual parts: StyleManager, Flyout and
' Metro.ColorTables.MetroColorGeneratorParameters. They only keep the designer's values.

Imports System.ComponentModel

Namespace DevComponents.DotNetBar

    Public Class StyleManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property ManagerColorTint As Color
        ''' <summary>
        ''' Setting ManagerStyle restyles nothing here, unlike DotNetBar, where it changes the look
        ''' of all its controls.
        ''' </summary>
        Public Property ManagerStyle As eStyle
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Controls

    Public Class Flyout
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property DropShadow As Boolean
        Public Property Parent As Control
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables

    Public Class MetroColorGeneratorParameters
        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub

        Public ReadOnly Property CanvasColor As Color
        Public ReadOnly Property BaseColor As Color
    End Class

End Namespace
