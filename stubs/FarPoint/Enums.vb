' Stands in for the enumerations of FarPoint Spread for Windows Forms (FarPoint.Win, FarPoint.Win.Spread,
' FarPoint.Win.Spread.Model) and FarPoint.Excel that the fentaDex designers and code use.

Namespace Global.FarPoint.Win
    Public Enum VisualStyles
        [Auto]
        [On]
        Off
    End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread
    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum GridLineType
        None
        Flat
    End Enum

    Public Enum NonEmptyItemFlag
        Data = 1
    End Enum

    ' Normal selects cells; RowMode selects one whole row at a time.
    Public Enum OperationMode
        Normal
        RowMode
    End Enum

    Public Enum PrintHeader
        Show
        Hide
    End Enum

    Public Enum PrintOrientation
        Auto
        Portrait
        Landscape
    End Enum

    Public Enum PrintType
        All
    End Enum

    Public Enum ScrollBarPolicy
        AsNeeded
        Always
        Never
    End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace Global.FarPoint.Excel
    <Flags>
    Public Enum ExcelSaveFlags
        NoFlagsSet = 0
        SaveAsFiltered = 1
        DataOnly = 2
        UseOOXMLFormat = 4
    End Enum
End Namespace
