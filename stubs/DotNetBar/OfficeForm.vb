' Stand-in for DevComponents DotNetBar OfficeForm: a plain WinForms Form. Dispose(Boolean) is left to Form so the
' project's forms can still override it.

Namespace DevComponents.DotNetBar

    Public Class OfficeForm
        Inherits Form

        Public Property EnableGlass As Boolean
    End Class

End Namespace
