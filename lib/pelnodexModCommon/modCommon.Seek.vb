Imports Dapper
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ' Look-ups and statements on the main database; values always go in as parameters.
    Partial Public Module modCommon

        ''' <summary>
        ''' Makes a command on con in database db ("" = WSREC.DBDir); args are "@name", value pairs.
        ''' </summary>
        Private Function NewCommand(ByVal con As MySqlConnection, ByVal db As String, ByVal sql As String, ByVal args() As Object) As MySqlCommand
            UseDatabase(con, db)
            Dim cmd As New MySqlCommand(sql, con)
            For i As Integer = 0 To args.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), ""))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' Runs a parameterised SELECT; args are "@name", value pairs.
        ''' </summary>
        Public Function ParamSelect(ByVal con As MySqlConnection, ByVal db As String, ByVal sql As String, ByVal ParamArray args() As Object) As DataTable
            Dim table As New DataTable
            Using cmd As MySqlCommand = NewCommand(con, db, sql, args), adapter As New MySqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Runs a parameterised INSERT/UPDATE/DELETE; args are "@name", value pairs.
        ''' </summary>
        Friend Function ParamExecute(ByVal con As MySqlConnection, ByVal db As String, ByVal sql As String, ByVal ParamArray args() As Object) As Integer
            Using cmd As MySqlCommand = NewCommand(con, db, sql, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The trimmed text of the first column of the first row, "" when there is none.
        ''' </summary>
        Private Function FirstText(ByVal table As DataTable) As String
            If table.Rows.Count = 0 Then Return ""
            Return Trim(table.Rows(0)(0) & "")
        End Function

        ''' <summary>
        ''' A column of the doctor row of code in force on ymd (newest start on or before ymd, not
        ''' stopped before ymd); "" when there is none.
        ''' </summary>
        Private Function DoctorColumnSeek(ByVal column As String, ByVal code As String, ByVal ymd As String) As String
            If Trim(code & "") = "" Then Return ""
            Return FirstText(ParamSelect(myCon, WSREC.DBDir,
                "SELECT " & column & " FROM doctor WHERE doctor_code = @code AND doctor_ymd <= @ymd " &
                "AND (doctor_jungji = '' OR doctor_jungji >= @ymd) ORDER BY doctor_ymd DESC LIMIT 1",
                "@code", Trim(code), "@ymd", Trim(ymd & "")))
        End Function

        ''' <summary>
        ''' Office name (doctor_myung) of the office code on ymd.
        ''' </summary>
        Public Function jinchalMyungSeek(ByVal code As String, ByVal ymd As String, Optional ByVal x As String = "") As String
            Return DoctorColumnSeek("doctor_myung", code, ymd)
        End Function

        ''' <summary>
        ''' Doctor name of the office code on ymd.
        ''' </summary>
        Public Function doctorNameSeek(ByVal code As String, ByVal ymd As String) As String
            Return DoctorColumnSeek("doctor_name", code, ymd)
        End Function

        ''' <summary>
        ''' Department (doctor_kwamok) of the office code on ymd.
        ''' </summary>
        Public Function doctorKwamokSeek(ByVal code As String, ByVal ymd As String) As String
            Return DoctorColumnSeek("doctor_kwamok", code, ymd)
        End Function

        ''' <summary>
        ''' Business number (doctor_saup) of the office code on ymd.
        ''' </summary>
        Public Function DoctorSaupSeek3(ByVal code As String, ByVal ymd As String) As String
            Return DoctorColumnSeek("doctor_saup", code, ymd)
        End Function

        ''' <summary>
        ''' The newest bsh row of the stay on or before ymd (bsh_jinchal, bsh_bscode), or no row.
        ''' </summary>
        Private Function StayBshSeek(ByVal con As MySqlConnection, ByVal chart As String, ByVal ibymd As String, ByVal ymd As String) As DataTable
            Return ParamSelect(con, WSREC.DBDir,
                "SELECT bsh_jinchal, bsh_bscode FROM bsh WHERE bsh_chart = @chart AND bsh_ibymd = @ibymd " &
                "AND bsh_ymd <= @ymd AND bsh_dc <> '1' ORDER BY bsh_ymd DESC, bsh_time DESC, bsh_auto DESC LIMIT 1",
                "@chart", Trim(chart & ""), "@ibymd", Trim(ibymd & ""), "@ymd", Trim(ymd & ""))
        End Function

        ''' <summary>
        ''' Doctor code of the stay on ymd; bsCode receives the bed code of the same row.
        ''' </summary>
        Public Function bshJinchalSeek(ByVal con As MySqlConnection, ByVal chart As String, ByVal ibymd As String, ByVal ymd As String, ByRef bsCode As String) As String
            Dim table As DataTable = StayBshSeek(con, chart, ibymd, ymd)
            If table.Rows.Count = 0 Then Return ""
            bsCode = Trim(table.Rows(0)("bsh_bscode") & "")
            Return Trim(table.Rows(0)("bsh_jinchal") & "")
        End Function

        ''' <summary>
        ''' 9-character bed code of the stay on ymd ("" when none).
        ''' </summary>
        Public Function bsCodeSeek(ByVal con As MySqlConnection, ByVal chart As String, ByVal ymd As String, ByVal ibymd As String, Optional ByVal x As String = "") As String
            Dim table As DataTable = StayBshSeek(con, chart, ibymd, ymd)
            If table.Rows.Count = 0 Then Return ""
            Return Trim(table.Rows(0)("bsh_bscode") & "")
        End Function

        ''' <summary>
        ''' Closes the patient's open schedules on ymd.
        ''' </summary>
        Public Sub ptScheduleEnd(ByVal chart As String, ByVal ymd As String)
            ParamExecute(myCon, WSREC.DBDir,
                "UPDATE schedule SET sc_end = '1', sc_eymd = @ymd WHERE sc_chart = @chart AND sc_end <> '1'",
                "@ymd", Trim(ymd & ""), "@chart", Trim(chart & ""))
        End Sub

        ''' <summary>
        ''' Runs sql in database db through Dapper, param holding the named parameters.
        ''' </summary>
        Public Function DpQuery(Of T)(ByVal con As MySqlConnection, ByVal sql As String, ByVal param As Object, Optional ByVal db As String = "") As IEnumerable(Of T)
            UseDatabase(con, db)
            Return con.Query(Of T)(sql, param).ToList()
        End Function

        ''' <summary>
        ''' A quoted identifier for database/table names.
        ''' </summary>
        Private Function QuoteName(ByVal name As String) As String
            Return "`" & If(name, "").Replace("`", "``") & "`"
        End Function

        ''' <summary>
        ''' Creates db.table from the layout of template (kept in WSREC.DBDir) when it is missing.
        ''' db "" = WSREC.DBDir.
        ''' </summary>
        Public Sub TableCreate(ByVal con As MySqlConnection, ByVal template As String, ByVal db As String, ByVal table As String)
            If Trim(db & "") = "" Then db = WSREC.DBDir
            UseDatabase(con, "")
            Using cmd As New MySqlCommand("CREATE TABLE IF NOT EXISTS " & QuoteName(db) & "." & QuoteName(table) &
                                          " LIKE " & QuoteName(WSREC.DBDir) & "." & QuoteName(template), con)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' Whether a table exists, in one of two shapes:
        ''' (con, template, table, True/False, x): table in WSREC.DBDir, created from template when
        ''' missing and the 4th argument is True;
        ''' (con, template, db, table, create): table in database db, created from template when missing
        ''' and create is True. Returns whether the table exists afterwards.
        ''' </summary>
        Public Function TableExist(ByVal con As MySqlConnection, ByVal template As String, ByVal a3 As String, ByVal a4 As Object, ByVal a5 As Object) As Boolean
            Dim db As String, table As String, create As Boolean
            If TypeOf a4 Is Boolean Then
                db = WSREC.DBDir : table = a3 : create = CBool(a4)
            Else
                db = a3 : table = CStr(a4) : create = (TypeOf a5 Is Boolean AndAlso CBool(a5))
            End If
            If Trim(db & "") = "" Then db = WSREC.DBDir
            If TableManagement.ExistsOn(con, db, table) Then Return True
            If Not create OrElse Trim(template & "") = "" Then Return False
            TableCreate(con, template, db, table)
            Return TableManagement.ExistsOn(con, db, table)
        End Function

        ''' <summary>
        ''' Writes the jsd rows a WHERE clause selects into jsdlog, with the kind (A/U/D), user,
        ''' program, time and computer.
        ''' </summary>
        Public Class clsJsdLog

            Private Const JsdColumns As String = "jsd_saup, jsd_ymd, jsd_gubun, jsd_chk, jsd_time, jsd_chart, jsd_yuhyung, jsd_jongbl, " &
                "jsd_jinchal, jsd_suname, jsd_jumin, jsd_sex, jsd_nai, jsd_kwamok, jsd_etc1, jsd_etc2, jsd_etc3"

            ''' <summary>
            ''' whereClause is the caller's SQL (" WHERE jsd_... "), used as given.
            ''' </summary>
            Public Sub Save(ByVal kind As String, ByVal userId As String, ByVal program As String, ByVal whereClause As String)
                ParamExecute(myCon, WSREC.DBDir,
                    "INSERT INTO jsdlog (jsdlog_kind, jsdlog_user, jsdlog_program, jsdlog_date, jsdlog_computer, " & JsdColumns & ") " &
                    "SELECT @kind, @user, @program, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), @computer, " & JsdColumns & " FROM jsd " & whereClause,
                    "@kind", kind, "@user", userId, "@program", program, "@computer", COMNAME)
            End Sub

        End Class

    End Module

End Namespace
