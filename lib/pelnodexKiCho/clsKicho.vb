' Stands in for the maker's pelnodexKiCho.dll, class clsKicho (loaded by file name): registration of stock
' phrases in table so. Written anew.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon

Public Class clsKicho

    ''' <summary>
    ''' Registers text as a stock phrase in database wsrec.DBDir on con, in the category of handle: 9 transfer request
    ''' (so_gubun "10"), 10 transfer reply ("11"), 11 leave reason ("C"), where the pickers look for them. The new
    ''' so_code is one more than the category's highest numeric code, at least two digits. Returns True when the
    ''' phrase was written; empty text, an unknown handle or a phrase already there writes nothing.
    ''' </summary>
    Public Function soApp(ByVal wsrec As WSRECORD, ByVal con As MySqlConnection, ByVal text As String, ByVal handle As Integer) As Boolean
        text = RTrim(If(text, ""))
        If Trim(text) = "" Then
            modCommon.Msg("등록할 문구를 입력하세요.")
            Return False
        End If

        Dim soGubun As String
        Select Case handle
            Case 9 : soGubun = "10"
            Case 10 : soGubun = "11"
            Case 11 : soGubun = "C"
            Case Else
                modCommon.Msg("등록할 수 없는 상용구 구분입니다. (" & handle & ")")
                Return False
        End Select

        If con.State <> ConnectionState.Open Then con.Open()
        If wsrec.DBDir <> "" AndAlso Not String.Equals(con.Database, wsrec.DBDir, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(wsrec.DBDir)

        Dim maxCode As Integer = 0
        Using cmd As New MySqlCommand("SELECT so_code, so_myung FROM so WHERE so_gubun = @gubun", con)
            cmd.Parameters.AddWithValue("@gubun", soGubun)
            Using reader As MySqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    If RTrim(reader("so_myung") & "") = text Then
                        reader.Close()
                        modCommon.Msg("이미 등록된 상용구입니다.")
                        Return False
                    End If
                    Dim code As String = Trim(reader("so_code") & "")
                    If IsNumeric(code) AndAlso Val(code) > maxCode Then maxCode = CInt(Val(code))
                End While
            End Using
        End Using

        Using cmd As New MySqlCommand("INSERT INTO so (so_gubun, so_code, so_myung) VALUES (@gubun, @code, @myung)", con)
            cmd.Parameters.AddWithValue("@gubun", soGubun)
            cmd.Parameters.AddWithValue("@code", Format(maxCode + 1, "00"))
            cmd.Parameters.AddWithValue("@myung", text)
            cmd.ExecuteNonQuery()
        End Using

        modCommon.Msg("상용구로 등록되었습니다.")
        Return True
    End Function

End Class
