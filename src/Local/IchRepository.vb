' Reads and updates rows of the ich table through the shared connection myCon and the database
' named by WSREC.DBDir. Every string value goes through SqlText before String.Format places it
' inside quotes, and each query result becomes an IchModel.
Imports pelnodexModCommon
Imports ConvenientLib.Common.Sqls.DataReaderEx
Imports MySql.Data.MySqlClient

Namespace Local
Public Class IchRepository

    Private Shared Function SqlText(value As String) As String
        ' Nothing becomes an empty string before escaping, so callers can pass unset fields.
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns only rows whose start date is on or before ymd and whose end date is still empty,
    ''' earliest start first.
    ''' </summary>
    Public Shared Function GetPeriodList(chart As String, yuhyung As String, ymd As String, ibymd As String) As List(Of IchModel)
        Dim sql As String = String.Format("
SELECT * FROM ich
WHERE ch_chart = '{0}' 
AND ch_ibymd = '{1}' 
AND ch_yuhyung = '{2}' 
AND ch_startymd <= '{3}' 
AND ch_endymd = '' 
AND ch_jabo < '1' 
AND ch_kwamok < '80' 
ORDER BY ch_startymd ASC ", SqlText(chart), SqlText(ibymd), SqlText(yuhyung), SqlText(ymd))
        Using rs = MyReader(myCon, sql, WSREC.DBDir)
            Dim records As New List(Of IchModel)
            Do While rs.Read
                Dim record As New IchModel
                SetFieldsFromStruct(record, rs)
                records.Add(record)
            Loop
            Return records
        End Using
    End Function

    ''' <summary>
    ''' ichAuto is a Long, so it goes into the WHERE clause unquoted. Only ch_etc9 is overwritten.
    ''' </summary>
    Public Shared Sub UpdateSpecific(ichAuto As Long, value As String)
        Dim sql As String = String.Format("
UPDATE ich SET 
 ch_etc9 = '{0}'
WHERE ch_auto = {1}", SqlText(value), ichAuto)
        Call My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub

End Class
End Namespace
