' Stand-in for the DevExpress XtraEditors setting objects reached by designer property paths: appearance (font and
' fore colour with their Use* switches), look-and-feel (skin name only kept) and check-box options.

Namespace DevExpress.XtraEditors

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public ReadOnly Property Options As New AppearanceOptions()

        ' Copies the switched-on settings to a control.
        Friend Sub ApplyTo(target As Control)
            If Options.UseFont AndAlso Font IsNot Nothing Then target.Font = Font
            If Options.UseForeColor AndAlso Not ForeColor.IsEmpty Then target.ForeColor = ForeColor
        End Sub
    End Class

    Public Class LookAndFeelSettings
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    Public Class CheckBoxOptions
        Public Property Style As Global.DevExpress.XtraEditors.Controls.CheckBoxStyle
    End Class

End Namespace
