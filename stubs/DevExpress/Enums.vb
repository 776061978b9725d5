' Stand-in for the DevExpress XtraEditors enumerations used by the fentaDex designers.

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default]
        MiddleCenter
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum CheckBoxStyle
        [Default]
        SvgCheckBox1
    End Enum

End Namespace
