Namespace pelnodexModels

    ''' <summary>
    ''' Row model of jsd (discharge state), filled by DpQuery by column name.
    ''' </summary>
    Public Class Jsd
        Public Property jsd_chart As String
        Public Property jsd_suname As String
        Public Property jsd_jinchal As String
        Public Property jsd_ymd As String
        Public Property jsd_time As String
        Public Property jsd_chk As String
    End Class

End Namespace
