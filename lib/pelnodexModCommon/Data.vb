Imports System.Globalization
Imports System.Reflection
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ''' <summary>
    ''' Fills models from rows: a column sets the public field or property named like the column
    ''' without its prefix up to the first "_" (doctor_code → code, ch_auto → auto), ignoring case.
    ''' </summary>
    Friend Module ModelMapper

        ''' <summary>
        ''' Sets the member for column on target and returns target (for a structure, the changed copy).
        ''' </summary>
        Friend Function SetMember(ByVal target As Object, ByVal column As String, ByVal value As Object) As Object
            Const flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim name As String = column.Substring(column.IndexOf("_"c) + 1)
            ' A structure is changed through a ValueType variable: VB copies a boxed structure held in
            ' an Object variable whenever it is passed on.
            Dim box As ValueType = TryCast(target, ValueType)
            Dim f As FieldInfo = target.GetType().GetField(name, flags)
            If f IsNot Nothing Then
                If box IsNot Nothing Then f.SetValue(box, ConvertTo(value, f.FieldType)) Else f.SetValue(target, ConvertTo(value, f.FieldType))
            Else
                Dim p As PropertyInfo = target.GetType().GetProperty(name, flags)
                If p IsNot Nothing AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 Then
                    If box IsNot Nothing Then p.SetValue(box, ConvertTo(value, p.PropertyType), Nothing) Else p.SetValue(target, ConvertTo(value, p.PropertyType), Nothing)
                End If
            End If
            If box IsNot Nothing Then Return box
            Return target
        End Function

        ''' <summary>
        ''' value converted to type t; DBNull gives Nothing, text into a number goes through Val.
        ''' </summary>
        Private Function ConvertTo(ByVal value As Object, ByVal t As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            Dim u As Type = If(Nullable.GetUnderlyingType(t), t)
            If u.IsInstanceOfType(value) Then Return value
            If u Is GetType(String) Then Return Convert.ToString(value, CultureInfo.InvariantCulture)
            If TypeOf value Is String AndAlso (u.IsPrimitive OrElse u Is GetType(Decimal)) AndAlso u IsNot GetType(Boolean) Then
                value = Val(CStr(value))
            End If
            Return Convert.ChangeType(value, u, CultureInfo.InvariantCulture)
        End Function

        Friend Function FromRow(Of T As New)(ByVal row As DataRow) As T
            Dim model As T = New T
            For Each col As DataColumn In row.Table.Columns
                model = DirectCast(SetMember(model, col.ColumnName, row(col)), T)
            Next
            Return model
        End Function

        Friend Function ListOf(Of T As New)(ByVal table As DataTable) As List(Of T)
            Dim list As New List(Of T)
            For Each row As DataRow In table.Rows
                list.Add(FromRow(Of T)(row))
            Next
            Return list
        End Function

        ''' <summary>
        ''' "SELECT columns FROM table WHERE 1=1 tail" in the main database: columns and tail are the
        ''' caller's SQL, used as given.
        ''' </summary>
        Friend Function SelectTail(ByVal table As String, ByVal columns As String, ByVal tail As String) As DataTable
            Return modCommon.My_SELECT(modCommon.myCon, "SELECT " & columns & " FROM " & table & " WHERE 1=1 " & tail, modCommon.WSREC.DBDir)
        End Function

        ''' <summary>
        ''' The first row of SelectTail as a model; a blank model when there is none.
        ''' </summary>
        Friend Function FirstModel(Of T As New)(ByVal table As String, ByVal columns As String, ByVal tail As String) As T
            Dim dt As DataTable = SelectTail(table, columns, tail & " LIMIT 1")
            If dt.Rows.Count = 0 Then Return New T
            Return FromRow(Of T)(dt.Rows(0))
        End Function

    End Module

    ''' <summary>
    ''' Row model of doctor (columns without the doctor_ prefix).
    ''' </summary>
    Public Class DoctorModel
        Public code As String = ""
        Public name As String = ""
        ''' <summary>Signature image bytes; Nothing when empty.</summary>
        Public sign As Byte()
    End Class

    Public Class DoctorData

        Public Shared Function GetList(ByVal columns As String, ByVal whereTail As String) As List(Of DoctorModel)
            Return ListOf(Of DoctorModel)(SelectTail("doctor", columns, whereTail))
        End Function

        ''' <summary>
        ''' The first matching doctor row; a blank model when none.
        ''' </summary>
        Public Shared Function GetModel(ByVal columns As String, ByVal whereTail As String) As DoctorModel
            Return FirstModel(Of DoctorModel)("doctor", columns, whereTail)
        End Function

        ''' <summary>
        ''' " AND ..." condition: doctor rows in force on ymd, of one code unless code is Nothing/"".
        ''' </summary>
        Public Shared Function GetWhereSql_InDoctor(ByVal ymd As String, ByVal code As String) As String
            Dim d As String = MySqlHelper.EscapeString(Trim(ymd & ""))
            Dim sql As String = " AND ((doctor_jungji = '' AND doctor_ymd <= '" & d & "') OR (doctor_jungji <> '' AND doctor_ymd <= '" & d & "' AND doctor_jungji >= '" & d & "')) "
            If Trim(code & "") <> "" Then sql &= " AND doctor_code = '" & MySqlHelper.EscapeString(Trim(code)) & "' "
            Return sql
        End Function

    End Class

    ''' <summary>
    ''' Row model of user (columns without the user_ prefix).
    ''' </summary>
    Public Class MemberModel
        ''' <summary>Signature image bytes; Nothing when empty.</summary>
        Public sign As Byte()
    End Class

    Public Class MemberData

        ''' <summary>
        ''' Users matching andFragment (" AND user_... "), as given.
        ''' </summary>
        Public Shared Function GetList(ByVal columns As String, ByVal andFragment As String) As List(Of MemberModel)
            Return ListOf(Of MemberModel)(SelectTail("`user`", columns, andFragment))
        End Function

        ''' <summary>
        ''' The user's stored signature image, Nothing when none.
        ''' </summary>
        Public Shared Function GetUserSignImage(ByVal userId As String) As Image
            Dim dt As DataTable = modCommon.ParamSelect(modCommon.myCon, modCommon.WSREC.DBDir,
                "SELECT user_sign FROM `user` WHERE user_id = @id LIMIT 1", "@id", Trim(userId & ""))
            If dt.Rows.Count = 0 Then Return Nothing
            Return modCommon.ImgLoad(dt.Rows(0)(0))
        End Function

    End Class

    ''' <summary>
    ''' Row model of bsh (columns without the bsh_ prefix).
    ''' </summary>
    Public Class BshModel
        Public jinchal As String = ""
    End Class

    Public Class BshData

        Public Shared Function GetList(ByVal columns As String, ByVal whereTail As String) As List(Of BshModel)
            Return ListOf(Of BshModel)(SelectTail("bsh", columns, whereTail))
        End Function

        ''' <summary>
        ''' The first matching bsh row; a blank model when none.
        ''' </summary>
        Public Shared Function GetModel(ByVal columns As String, ByVal whereTail As String) As BshModel
            Return FirstModel(Of BshModel)("bsh", columns, whereTail)
        End Function

    End Class

    ''' <summary>
    ''' Row model of it (columns without the it_ prefix).
    ''' </summary>
    Public Class ItModel
        Public jinchal As String = ""
    End Class

    Public Class ItData

        Private Const LogColumns As String = "it_auto, it_chart, it_ibymd, it_ibtime, it_saup, it_fymd, it_jinchal, it_chojae, it_gubun, " &
            "it_suname, it_jumin, it_teymd, it_tetime, it_bscode, it_chamoney, it_sikdae, it_doload, it_ibload, it_chamgo, it_gongsang, " &
            "it_gongje, it_drgcode, it_tedaegi, it_etc1, it_etc2, it_etc3, it_etc4, it_etc5, it_ing, it_np, it_group, it_sanggubun, " &
            "it_sangkumak, it_etc6, it_etc7, it_etc8, it_etc9, it_etc10, it_dc, it_indate, it_update, it_dcdate, it_upuser, it_dcuser, " &
            "it_insign, it_upsign, it_dcsign, it_incert, it_upcert, it_dccert, it_etc11, it_etc12, it_etc13, it_etc14, it_etc15, it_enctype"

        ''' <summary>
        ''' The first matching it row; a blank model when none.
        ''' </summary>
        Public Shared Function GetModel(ByVal columns As String, ByVal whereTail As String) As ItModel
            Return FirstModel(Of ItModel)("it", columns, whereTail)
        End Function

        ''' <summary>
        ''' Copies it row itAuto into itlog with the time, this computer and userId as it_username.
        ''' </summary>
        Public Shared Sub LogSave(ByVal itAuto As Long, ByVal userId As String)
            modCommon.ParamExecute(modCommon.myCon, modCommon.WSREC.DBDir,
                "INSERT INTO itlog (it_date, it_computer, it_username, " & LogColumns & ") " &
                "SELECT DATE_FORMAT(now(),'%Y%m%d%H%i%s'), @computer, @user, " & LogColumns & " FROM it WHERE it_auto = @auto",
                "@computer", modCommon.COMNAME, "@user", userId, "@auto", itAuto)
        End Sub

    End Class

    Public Class TableManagement

        Public Shared ReadOnly Property Instance As New TableManagement

        ''' <summary>
        ''' Whether table exists in database db ("" = WSREC.DBDir).
        ''' </summary>
        Public Function Exists(ByVal db As String, ByVal table As String) As Boolean
            Return ExistsOn(modCommon.myCon, db, table)
        End Function

        Friend Shared Function ExistsOn(ByVal con As MySqlConnection, ByVal db As String, ByVal table As String) As Boolean
            If Trim(db & "") = "" Then db = modCommon.WSREC.DBDir
            Dim dt As DataTable = modCommon.ParamSelect(con, modCommon.WSREC.DBDir,
                "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @table",
                "@db", db, "@table", Trim(table & ""))
            Return dt.Rows.Count > 0 AndAlso CLng(dt.Rows(0)(0)) > 0
        End Function

    End Class

    Public Class MeData

        ''' <summary>
        ''' Posts a notice: one me row per computer of the station (computer_jinchal = station), or one
        ''' row addressed to the station itself when it has none. code is stored in me_bon, station in
        ''' me_station; the 5th argument is not used (callers pass Nothing).
        ''' </summary>
        Public Shared Sub Add(ByVal text As String, ByVal ymd As String, ByVal code As String, ByVal station As String, Optional ByVal x As Object = Nothing)
            station = Trim(station & "")
            If Trim(ymd & "") = "" Then ymd = Format(Now, "yyyyMMdd")
            Dim receivers As New List(Of String)
            If station <> "" Then
                Dim dt As DataTable = modCommon.ParamSelect(modCommon.myCon, modCommon.WSREC.DBDir,
                    "SELECT computer_name FROM computer WHERE computer_jinchal = @station ORDER BY computer_name", "@station", station)
                For Each row As DataRow In dt.Rows
                    receivers.Add(Trim(row(0) & ""))
                Next
            End If
            If receivers.Count = 0 Then receivers.Add(station)
            For Each receiver As String In receivers
                modCommon.ParamExecute(modCommon.myCon, modCommon.WSREC.DBDir,
                    "INSERT INTO me (me_ymd, me_songsin, me_susin, me_time, me_neyong, me_chk, me_bon, me_station, me_indate) " &
                    "VALUES (@ymd, @from, @to, @time, @text, '0', @code, @station, DATE_FORMAT(now(),'%Y%m%d%H%i%s'))",
                    "@ymd", Trim(ymd), "@from", modCommon.COMNAME, "@to", receiver,
                    "@time", Format(Now, "HH:mm:ss") & " " & Environment.TickCount, "@text", text,
                    "@code", Trim(code & ""), "@station", station)
            Next
        End Sub

    End Class

    Public Class clsCommon

        ''' <summary>
        ''' Comma-joined names of the computers whose computer_bigo starts with code and whose
        ''' computer_jinchal is the office jinchal.
        ''' </summary>
        Public Shared Function Addorder_ComputerList(ByVal code As String, ByVal jinchal As String) As String
            Dim dt As DataTable = modCommon.ParamSelect(modCommon.myCon, modCommon.WSREC.DBDir,
                "SELECT computer_name FROM computer WHERE LEFT(computer_bigo, CHAR_LENGTH(@code)) = @code " &
                "AND computer_jinchal = @jinchal ORDER BY computer_name",
                "@code", Trim(code & ""), "@jinchal", Trim(jinchal & ""))
            Dim names As New List(Of String)
            For Each row As DataRow In dt.Rows
                names.Add(Trim(row(0) & ""))
            Next
            Return String.Join(",", names)
        End Function

    End Class

    ''' <summary>
    ''' A stock phrase chosen in the phrase search (myung "" = nothing chosen).
    ''' </summary>
    Public Class SoModel
        Public gubun As String = ""
        Public code As String = ""
        Public myung As String = ""
    End Class

End Namespace
