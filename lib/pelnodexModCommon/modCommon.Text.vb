Imports System.Globalization
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    ' Text, date, number and resident-number helpers.
    Partial Public Module modCommon

        ''' <summary>
        ''' The digits of any value (Nothing/DBNull give "").
        ''' </summary>
        Private Function DigitsOf(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In value.ToString()
                If c >= "0"c AndAlso c <= "9"c Then sb.Append(c)
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' The first 8 digits of value when they form a valid yyyyMMdd date, else "".
        ''' </summary>
        Private Function YmdOf(ByVal value As Object) As String
            Dim s As String = DigitsOf(value)
            If s.Length < 8 Then Return ""
            s = s.Substring(0, 8)
            Dim d As Date
            If Not Date.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return ""
            Return s
        End Function

        ''' <summary>
        ''' yyyyMMdd → "yyyy-MM-dd" ("" for an empty or invalid date).
        ''' </summary>
        Public Function Dtrim(ByVal ymd As Object) As String
            Dim s As String = YmdOf(ymd)
            If s = "" Then Return ""
            Return s.Substring(0, 4) & "-" & s.Substring(4, 2) & "-" & s.Substring(6, 2)
        End Function

        ''' <summary>
        ''' Stored time HHmm (or HHmmss) → "HH:mm" ("" for an empty or invalid time).
        ''' </summary>
        Public Function Ttrim(ByVal time As Object) As String
            Dim s As String = DigitsOf(time)
            If s.Length = 3 Then s = "0" & s
            If s.Length < 4 Then Return ""
            Dim hh As Integer = CInt(s.Substring(0, 2)), mm As Integer = CInt(s.Substring(2, 2))
            If hh > 23 OrElse mm > 59 Then Return ""
            Return s.Substring(0, 2) & ":" & s.Substring(2, 2)
        End Function

        ''' <summary>
        ''' Date text (e.g. a date picker's "2026-12-15") → "20261215".
        ''' </summary>
        Public Function Mtrim(ByVal dateText As String) As String
            Dim s As String = DigitsOf(dateText)
            If s.Length = 8 Then Return s
            If IsDate(dateText) Then Return Format(CDate(dateText), "yyyyMMdd")
            Return s
        End Function

        ''' <summary>
        ''' Val of the text of any value; Nothing and DBNull give 0.
        ''' </summary>
        Public Function myVal(ByVal value As Object) As Double
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return 0
            If TypeOf value Is String Then Return Val(CStr(value))
            Return Val(Convert.ToString(value, CultureInfo.InvariantCulture))
        End Function

        ''' <summary>
        ''' Parses yyyyMMdd text; returns defaultDate when it is not a valid date.
        ''' </summary>
        Public Function getDate(ByVal ymd As String, ByVal defaultDate As Date) As Date
            Dim s As String = YmdOf(ymd)
            If s = "" Then Return defaultDate
            Return Date.ParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Prepares free text (reason, request, reply) for storing: line breaks become vbLf, trailing
        ''' blanks and line breaks are cut, and maxLength &gt; 0 cuts the text to that length.
        ''' It does not escape: the text is stored through SqlText/EscapeString at the point of use.
        ''' </summary>
        Public Function GetStr(ByVal text As String, Optional ByVal maxLength As Integer = 0) As String
            Dim s As String = If(text, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
            s = s.TrimEnd(" "c, ControlChars.Tab, ControlChars.Lf)
            If maxLength > 0 AndAlso s.Length > maxLength Then s = s.Substring(0, maxLength)
            Return s
        End Function

        ''' <summary>
        ''' Cuts the trailing line breaks of the box's text.
        ''' </summary>
        Public Sub Text_Return(ByVal box As Control)
            If box Is Nothing Then Return
            Dim text As String = If(box.Text, "")
            Dim trimmed As String = text.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            If trimmed <> text Then box.Text = trimmed
        End Sub

        ''' <summary>
        ''' Full years from birthday (yyyyMMdd) to ymd, as text ("" when either date is invalid).
        ''' </summary>
        Public Function AgeCalculate(ByVal ymd As String, ByVal birthday As Object) As String
            Dim d As String = YmdOf(ymd), b As String = YmdOf(birthday)
            If d = "" OrElse b = "" Then Return ""
            Dim age As Integer = CInt(d.Substring(0, 4)) - CInt(b.Substring(0, 4))
            If String.CompareOrdinal(d.Substring(4, 4), b.Substring(4, 4)) < 0 Then age -= 1
            Return Math.Max(age, 0).ToString()
        End Function

        ''' <summary>
        ''' Full years on ymd from a resident number (YYMMDD + century/sex digit ...), as text.
        ''' Century digit 1/2/5/6 = 1900s, 3/4/7/8 = 2000s, 9/0 = 1800s.
        ''' </summary>
        Public Function NaiGaesan(ByVal ymd As String, ByVal jumin As String) As String
            Dim s As String = DigitsOf(jumin)
            If s.Length < 7 Then Return ""
            Dim century As String
            Select Case s(6)
                Case "1"c, "2"c, "5"c, "6"c : century = "19"
                Case "3"c, "4"c, "7"c, "8"c : century = "20"
                Case Else : century = "18"
            End Select
            Return AgeCalculate(ymd, century & s.Substring(0, 6))
        End Function

        ''' <summary>
        ''' "남" or "여" from the 7th digit of the resident number, as it_sex holds it ("" when missing).
        ''' </summary>
        Public Function sexSeek(ByVal jumin As String) As String
            Dim s As String = DigitsOf(jumin)
            If s.Length < 7 Then Return ""
            Select Case s(6)
                Case "1"c, "3"c, "5"c, "7"c, "9"c : Return "남"
                Case Else : Return "여"
            End Select
        End Function

        ''' <summary>
        ''' SQL expression storing a resident number. Numbers are kept plain: a quoted, escaped literal.
        ''' </summary>
        Public Function Encryptsql(ByVal plain As String) As String
            Return "'" & MySqlHelper.EscapeString(If(plain, "")) & "'"
        End Function

        ''' <summary>
        ''' Select-list item reading a resident number column under alias (numbers are kept plain).
        ''' </summary>
        Public Function Decryptsql(ByVal column As String, ByVal [alias] As String) As String
            Return column & " AS " & [alias]
        End Function

        ''' <summary>
        ''' The plain resident number from what Decryptsql selected (numbers are kept plain).
        ''' </summary>
        Public Function DecryptValue(ByVal value As String, ByVal encType As String) As String
            Return If(value, "")
        End Function

    End Module

End Namespace
