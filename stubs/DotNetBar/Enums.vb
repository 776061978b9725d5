' Stand-in for the DevComponents DotNetBar and DevComponents.Editors enumerations: only the members the fentaDex
' designers use (plus a neutral first member where a default is needed).

Namespace DevComponents.DotNetBar

    Public Enum eBorderType
        None
        RaisedInner
        SingleLine
    End Enum

    Public Enum eButtonColor
        Office2007WithBackground
        BlueWithBackground
        Flat
        Magenta
        OrangeWithBackground
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eColorSchemePart
        None
        BarBackground
        BarBackground2
        BarDockedBorder
        ItemBackground
        ItemBackground2
        ItemSeparator
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        Office2003
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eImagePosition
        Top
    End Enum

    Public Enum eItemAlignment
        Far
    End Enum

    Public Enum eMenuVisibility
        VisibleAlways
    End Enum

    ' Integer values are Keys combinations: designers also write CType(Keys.Alt Or Keys.Down, eShortcut).
    Public Enum eShortcut As Integer
        None = 0
        AltDown = Keys.Alt Or Keys.Down
        AltDownArrow = Keys.Alt Or Keys.Down
    End Enum

    Public Enum eStyle
        Office2010Blue
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    Public Enum eWatermarkBehavior
        HideNonFocused
    End Enum

End Namespace

Namespace DevComponents.Editors

    ' Custom is 0 so that an input written as Format = CType(0, ...) with CustomFormat "HH:mm" (frmDischarge
    ' dt_TTime) shows and takes times; inputs without a Format keep the default Short (yyyy-MM-dd).
    Public Enum eDateTimePickerFormat
        Custom = 0
        [Short] = 1
    End Enum

    Public Enum eHorizontalAlignment
        Left
        Center
        Near
    End Enum

End Namespace

Namespace DevComponents.Editors.DateTimeAdv

    Public Enum eDateTimeSelectorVisibility
        DateSelector
        TimeSelector
    End Enum

End Namespace
