Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ''' <summary>
    ''' Workstation and site settings, filled by the start from the settings file.
    ''' </summary>
    Public Class WSRECORD
        ''' <summary>Main database.</summary>
        Public DBDir As String = ""
        ''' <summary>Prefixes of the order databases (departments below / from '80'), followed by the saup.</summary>
        Public JinryoDir As String = ""
        Public MisDir As String = ""
        Public Setup103 As String = ""
        Public Setup153 As String = ""
        Public Setup174 As String = ""
        Public Setup237 As String = ""
        Public Setup247 As String = ""
        Public PassYn As Boolean
    End Class

    ''' <summary>
    ''' Settings of one business unit (saup).
    ''' </summary>
    Public Class WKSRECORD
        Public kSetup4 As String = ""
        Public kSetup10 As String = ""
        Public Myung1 As String = ""
        Public Myung2 As String = ""
    End Class

    Public Class BaseListRecord
        Public Class 병동Options
            Public 병동퇴원 As Boolean
            Public 병동부터퇴원진행 As Boolean
        End Class
        Public Class EMR인증Options
            Public 사용 As Boolean
        End Class
        Public 병동 As New 병동Options
        Public EMR인증 As New EMR인증Options
    End Class

    Partial Public Module modCommon

        Public myCon As MySqlConnection
        Public WSREC As New WSRECORD
        Public WKSREC(9) As WKSRECORD
        Public BaseListR As New BaseListRecord
        ''' <summary>This computer's name.</summary>
        Public COMNAME As String = Environment.MachineName
        ''' <summary>Application folder (signature images go to its tmp subfolder).</summary>
        Public APPPATH As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
        Public BasePath As String = APPPATH
        ''' <summary>The signed-in user's ID.</summary>
        Public USERNAME As String = ""

        Sub New()
            For i As Integer = 0 To WKSREC.Length - 1
                WKSREC(i) = New WKSRECORD
            Next
        End Sub

        ''' <summary>
        ''' Opens the connection when needed and makes db ("" = WSREC.DBDir) its database.
        ''' </summary>
        Private Sub UseDatabase(ByVal con As MySqlConnection, ByVal db As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If db = "" Then db = WSREC.DBDir
            If db <> "" AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(db)
        End Sub

        ''' <summary>
        ''' Runs a SELECT in database db and returns its rows (never Nothing).
        ''' </summary>
        Public Function My_SELECT(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As DataTable
            UseDatabase(con, db)
            Dim table As New DataTable
            Using adapter As New MySqlDataAdapter(sql, con)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Runs an INSERT/REPLACE/UPDATE/DELETE in database db and returns the rows affected.
        ''' </summary>
        Public Function My_EXECUTE(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As Integer
            UseDatabase(con, db)
            Using cmd As New MySqlCommand(sql, con)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Opens a data reader on a SELECT in database db; the caller disposes it.
        ''' </summary>
        Public Function MyReader(ByVal con As MySqlConnection, ByVal sql As String, Optional ByVal db As String = "") As MySqlDataReader
            UseDatabase(con, db)
            Using cmd As New MySqlCommand(sql, con)
                Return cmd.ExecuteReader()
            End Using
        End Function

        ''' <summary>
        ''' Message box; n 2 shows a question icon, else information.
        ''' </summary>
        Public Function Msg(ByVal text As String, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal n As Integer = 1, Optional ByVal title As String = "") As DialogResult
            Return MessageBox.Show(text, title, buttons, If(n = 2, MessageBoxIcon.Question, MessageBoxIcon.Information))
        End Function

        ''' <summary>
        ''' The left part of s exactly n characters wide, padded with spaces.
        ''' </summary>
        Public Function HLeft(ByVal s As String, ByVal n As Integer, ByVal flag As Boolean) As String
            s = If(s, "")
            If s.Length >= n Then Return s.Substring(0, n)
            Return s.PadRight(n)
        End Function

    End Module

End Namespace
