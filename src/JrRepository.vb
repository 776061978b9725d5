' Answers whether a table has any row for a chart dated after a given value with jr_weibgu '1' and
' jr_dc not '1'; a missing table answers False.
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Public Class JrRepository
    Shared Function IsOverDateOrderExists(ByVal dbName As String, ByVal jrTbl As String, ByVal chart As String, ByVal ymd As String) As Boolean
        Dim strSQL As String

        If TableManagement.Instance.Exists(dbName, jrTbl) = False Then
            Return False
        End If

        ' Null arguments become empty strings, and jr_ymd is compared as text.
        strSQL = $"
SELECT 1 FROM {jrTbl}
WHERE jr_chart = '{MySqlHelper.EscapeString(If(chart, ""))}'
AND jr_ymd > '{MySqlHelper.EscapeString(If(ymd, ""))}'
AND jr_weibgu = '1'
AND jr_dc <> '1' "

        Using dr As MySqlDataReader = MyReader(myCon, strSQL, dbName)
            Return dr.Read()
        End Using

    End Function
End Class
