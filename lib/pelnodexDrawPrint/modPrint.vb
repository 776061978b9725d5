' Stands in for the maker's pelnodexDrawPrint modules modPrint, modTextFile and modGlobal: the program imports them,
' but uses none of their members, so they are empty.
Namespace pelnodexDrawPrint

    Public Module modPrint
    End Module

    Public Module modTextFile
    End Module

    Public Module modGlobal
    End Module

End Namespace
