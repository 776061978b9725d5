' Stand-in for DevComponents DotNetBar.Controls ComboBoxEx and DevComponents.Editors ComboItem. ComboBoxEx is a
' WinForms ComboBox (binding, SelectedValue, Items and free Text come from it); it draws its own items when a
' designer sets an owner-draw mode, using GetItemText (which falls back to the item itself when DisplayMember
' names a property the item lacks).

Namespace DevComponents.DotNetBar.Controls

    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle
        Public Property DropDownColumns As String = ""
        Public Property DropDownColumnsHeaders As String = ""

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim selected As Boolean = (e.State And DrawItemState.Selected) = DrawItemState.Selected
                Dim fore As Color = If(selected, SystemColors.HighlightText, ForeColor)
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), If(e.Font, Font), e.Bounds, fore,
                                      TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

End Namespace

Namespace DevComponents.Editors

    Public Class ComboItem
        Public Property Text As String = ""

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

End Namespace
