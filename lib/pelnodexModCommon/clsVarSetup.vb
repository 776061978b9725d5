Namespace pelnodexVarSetup

    ''' <summary>
    ''' The signed-in user, read from table user at start-up.
    ''' </summary>
    Public Class clsVarSetup

        Public Structure userRecord
            ''' <summary>user_id: written as the *_inuser/*_upuser of every change.</summary>
            Dim ID As String
            Dim Name As String
            ''' <summary>"9" = administrator.</summary>
            Dim Part As String
            ''' <summary>Department: "06" doctor, "11" nurse, else staff.</summary>
            Dim Bu As String
            ''' <summary>Office code of a doctor, station code of a nurse.</summary>
            Dim Jinchal As String
        End Structure

    End Class

End Namespace
