''' <summary>
''' One ich (billing period) row as IchRepository reads it: the column names without their ch_ prefix.
''' </summary>
Public Class IchModel
    Public auto As Long
    Public startymd As String = ""
    Public endymd As String = ""
    Public gubun As String = ""
    Public jabo As String = ""
    Public kwamok As String = ""
    Public etc4 As String = ""
    Public etc5 As String = ""
    Public etc9 As String = ""
End Class
