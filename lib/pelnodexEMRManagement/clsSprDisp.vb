' Stands in for the maker's pelnodexEMRManagement.dll, class clsSprDisp (created by file name through DllRef): the
' print of the leave form (외출/외박 신청서) of one stayoverlist row. Written anew, drawn with pelnodexDrawPrint.
Imports System.Drawing.Printing
Imports System.IO
Imports MySql.Data.MySqlClient
Imports pelnodexDrawPrint
Imports pelnodexModCommon

Public Class clsSprDisp

    Private ReadOnly chart As String
    Private ReadOnly symd As String
    Private ReadOnly ibymd As String

    ' The row being printed and its five signature images (Nothing when absent).
    Private sol As DataRow
    Private doctorName As String
    Private patSign, guardSign, doctorSign, nurseSign, damdangSign As Image

    ''' <summary>The leave record: chart number, start date and admission date (yyyyMMdd).</summary>
    Public Sub New(ByVal chart As String, ByVal symd As String, ByVal ibymd As String)
        Me.chart = Trim(chart)
        Me.symd = Trim(symd)
        Me.ibymd = Trim(ibymd)
    End Sub

    ''' <summary>
    ''' Prints the leave form of stayoverlist row solAuto on the default printer; with solAuto 0, of the latest
    ''' valid leave of the chart, admission date and start date given at construction. The first argument is not
    ''' used. Returns False (after a message) when there is no such row.
    ''' </summary>
    Public Function StayOverListDisplay(Optional ByVal spread As Object = Nothing, Optional ByVal solAuto As Double = 0) As Boolean
        sol = ReadLeave(solAuto)
        If sol Is Nothing Then
            modCommon.Msg("출력할 외출/외박 기록이 없습니다.")
            Return False
        End If

        doctorName = Trim(sol("sol_doctor") & "")
        ' A two-digit number is a doctor code (as the program reads it); print that doctor's name.
        If doctorName.Length = 2 AndAlso IsNumeric(doctorName) Then doctorName = DoctorNameOf(doctorName, sol("sol_symd") & "")
        patSign = ToImage(sol("sol_patsign"))
        guardSign = ToImage(sol("sol_guardsign"))
        doctorSign = ToImage(sol("sol_doctorsign"))
        nurseSign = ToImage(sol("sol_nursesign"))
        damdangSign = ToImage(sol("sol_damdangsign"))
        Try
            Using doc As New PrintDocument
                doc.DocumentName = "외출외박신청서 " & Trim(sol("sol_chart") & "")
                AddHandler doc.PrintPage, AddressOf PrintPage
                doc.Print()
            End Using
        Finally
            For Each img As Image In {patSign, guardSign, doctorSign, nurseSign, damdangSign}
                If img IsNot Nothing Then img.Dispose()
            Next
        End Try
        Return True
    End Function

    Private Function ReadLeave(ByVal solAuto As Double) As DataRow
        Dim con As MySqlConnection = modCommon.myCon
        Dim db As String = modCommon.WSREC.DBDir
        If con.State <> ConnectionState.Open Then con.Open()
        If db <> "" AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(db)

        Dim table As New DataTable
        Using cmd As New MySqlCommand("", con)
            If solAuto > 0 Then
                cmd.CommandText = "SELECT * FROM stayoverlist WHERE sol_auto = @auto"
                cmd.Parameters.AddWithValue("@auto", CLng(solAuto))
            Else
                cmd.CommandText = "SELECT * FROM stayoverlist WHERE sol_chart = @chart AND sol_ibymd = @ibymd AND sol_symd = @symd AND sol_dc <> '1' ORDER BY sol_auto DESC LIMIT 1"
                cmd.Parameters.AddWithValue("@chart", chart)
                cmd.Parameters.AddWithValue("@ibymd", ibymd)
                cmd.Parameters.AddWithValue("@symd", symd)
            End If
            Using adapter As New MySqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
        End Using
        If table.Rows.Count = 0 Then Return Nothing
        Return table.Rows(0)
    End Function

    ''' <summary>doctor_name of the doctor row of code in force on ymd, or code itself when there is none.</summary>
    Private Shared Function DoctorNameOf(ByVal code As String, ByVal ymd As String) As String
        Using cmd As New MySqlCommand("SELECT doctor_name FROM doctor WHERE doctor_code = @code AND doctor_ymd <= @ymd AND (doctor_jungji = '' OR doctor_jungji >= @ymd) ORDER BY doctor_ymd DESC LIMIT 1", modCommon.myCon)
            cmd.Parameters.AddWithValue("@code", code)
            cmd.Parameters.AddWithValue("@ymd", ymd)
            Dim name As Object = cmd.ExecuteScalar()
            If name Is Nothing OrElse IsDBNull(name) Then Return code
            Return Trim(name & "")
        End Using
    End Function

    Private Shared Function ToImage(ByVal value As Object) As Image
        If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
        Dim bytes As Byte() = TryCast(value, Byte())
        If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
        Try
            Using ms As New MemoryStream(bytes)
                Using img As Image = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using
        Catch ex As ArgumentException
            Return Nothing
        End Try
    End Function

    Private Function Text(ByVal column As String) As String
        Return Trim(sol(column) & "")
    End Function

    ''' <summary>yyyyMMdd (and HHmmss) as "yyyy-MM-dd HH:mm"; "" for an empty or open-ended date.</summary>
    Private Shared Function DateText(ByVal ymd As String, Optional ByVal hms As String = "") As String
        ymd = Trim(ymd)
        If ymd.Length <> 8 OrElse ymd = "99991231" Then Return ""
        Dim result As String = Left(ymd, 4) & "-" & Mid(ymd, 5, 2) & "-" & Mid(ymd, 7, 2)
        hms = Trim(hms)
        If hms.Length >= 4 Then result &= " " & Left(hms, 2) & ":" & Mid(hms, 3, 2)
        Return result
    End Function

    ''' <summary>The form on a 100 × 150 grid of the A4 page.</summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim pd As New clsDrawPrint
        pd.Set_Position(e, 100, 150, 0, 0)

        Dim isOvernight As Boolean = Text("sol_index") = "1"
        Dim kind As String = If(isOvernight, "외박", "외출")

        pd.Font("돋움", 20, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        pd.myCelText_ForVB(kind & " 신청서", 7, 14, 5, 95, "C")
        pd.Font("돋움", 9, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        pd.myCelText_ForVB("출력일시: " & Now.ToString("yyyy-MM-dd HH:mm"), 14, 17, 50, 95, "R")

        ' Patient and leave, label | value | label | value rows of 5 units.
        pd.Font("돋움", 10, FontStyle.Regular, GraphicsUnit.Point, 1, False)
        Dim rowTop As Integer = 18
        TableRow(pd, rowTop, "환자명", Text("sol_suname"), "차트번호", Text("sol_chart"))
        TableRow(pd, rowTop, "성별/나이", Text("sol_sex") & " / " & Text("sol_age"), "병실", Text("sol_bscode"))
        TableRow(pd, rowTop, "입원일자", DateText(Text("sol_ibymd")), "구분", kind)
        TableRow(pd, rowTop, "기간", DateText(Text("sol_symd"), Text("sol_stime")) & " ~ " & DateText(Text("sol_eymd"), Text("sol_etime")), Nothing, Nothing)
        Dim returned As String = DateText(Text("sol_rymd"), Text("sol_rtime"))
        Dim state As String
        Select Case Text("sol_check")
            Case "1" : state = "귀원"
            Case "2" : state = "퇴원"
            Case Else : state = kind & " 중"
        End Select
        TableRow(pd, rowTop, "귀원일시", returned, "상태", state)
        TableRow(pd, rowTop, "보호자", Text("sol_guardianname"), "관계", Text("sol_relation"))
        TableRow(pd, rowTop, "전화번호", Text("sol_tel"), "휴대폰", Text("sol_hptel"))

        ' Reason: up to ten lines of 3 units.
        Dim reasonBottom As Integer = rowTop + 32
        pd.myDrawBox(5, rowTop, 95, reasonBottom)
        pd.myDrawBox(20, rowTop, 20, reasonBottom)
        pd.myCelText_ForVB("사유", rowTop, reasonBottom, 5, 20, "C")
        Dim lines As String() = Split(Replace(Text("sol_reason"), vbCr, ""), vbLf)
        For i As Integer = 0 To Math.Min(lines.Length, 10) - 1
            pd.myCelText_ForVB(lines(i), rowTop + 1 + i * 3, rowTop + 4 + i * 3, 22, 94, "L")
        Next
        rowTop = reasonBottom

        pd.myCelText_ForVB("위와 같이 " & kind & "을 신청합니다.", rowTop + 3, rowTop + 7, 5, 95, "C")
        pd.myCelText_ForVB(DateText(Text("sol_symd")), rowTop + 7, rowTop + 11, 5, 95, "C")
        rowTop += 13

        ' Patient and guardian with their signatures.
        SignLine(pd, rowTop, "환자", Text("sol_suname"), patSign)
        SignLine(pd, rowTop + 8, "보호자", Text("sol_guardianname"), guardSign)
        rowTop += 18

        ' Staff: heading, name and signature of the doctor, the nurse and the staff member in charge.
        Dim heads As String() = {"담당의", "간호사", "담당자"}
        Dim names As String() = {doctorName, Text("sol_nurse"), Text("sol_damdang")}
        Dim signs As Image() = {doctorSign, nurseSign, damdangSign}
        pd.myDrawBox(5, rowTop, 95, rowTop + 22)
        pd.myDrawBox(5, rowTop + 4, 95, rowTop + 4)
        pd.myDrawBox(5, rowTop + 8, 95, rowTop + 8)
        For i As Integer = 0 To 2
            Dim colLeft As Integer = 5 + i * 30
            If i > 0 Then pd.myDrawBox(colLeft, rowTop, colLeft, rowTop + 22)
            pd.myCelText_ForVB(heads(i), rowTop, rowTop + 4, colLeft, colLeft + 30, "C")
            pd.myCelText_ForVB(names(i), rowTop + 4, rowTop + 8, colLeft, colLeft + 30, "C")
            pd.myDrawPic(signs(i), rowTop + 9, rowTop + 21, colLeft + 2, colLeft + 28)
        Next

        pd.myDrawBox(5, 140, 95, 140)
        Dim site As WKSRECORD = If(modCommon.WKSREC IsNot Nothing AndAlso modCommon.WKSREC.Length > 1, modCommon.WKSREC(1), Nothing)
        If site IsNot Nothing Then pd.myCelText_ForVB(Trim(site.Myung1 & " " & site.Myung2), 140, 144, 5, 95, "C")
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' One boxed row of 5 units at rowTop: label1 | value1 | label2 | value2, or label1 | value1 across the row when
    ''' label2 is Nothing; moves rowTop down.
    ''' </summary>
    Private Shared Sub TableRow(ByVal pd As clsDrawPrint, ByRef rowTop As Integer, ByVal label1 As String, ByVal value1 As String, ByVal label2 As String, ByVal value2 As String)
        Dim bottom As Integer = rowTop + 5
        pd.myDrawBox(5, rowTop, 95, bottom)
        pd.myDrawBox(20, rowTop, 20, bottom)
        pd.myCelText_ForVB(label1, rowTop, bottom, 5, 20, "C")
        If label2 Is Nothing Then
            pd.myCelText_ForVB(value1, rowTop, bottom, 22, 94, "L")
        Else
            pd.myDrawBox(50, rowTop, 50, bottom)
            pd.myDrawBox(65, rowTop, 65, bottom)
            pd.myCelText_ForVB(value1, rowTop, bottom, 22, 50, "L")
            pd.myCelText_ForVB(label2, rowTop, bottom, 50, 65, "C")
            pd.myCelText_ForVB(value2, rowTop, bottom, 67, 95, "L")
        End If
        rowTop = bottom
    End Sub

    ''' <summary>"role : name (서명)" with the signature image after it, 8 units high.</summary>
    Private Shared Sub SignLine(ByVal pd As clsDrawPrint, ByVal rowTop As Integer, ByVal role As String, ByVal name As String, ByVal sign As Image)
        pd.myCelText_ForVB(role & " :", rowTop, rowTop + 8, 45, 58, "R")
        pd.myCelText_ForVB(name, rowTop, rowTop + 8, 60, 75, "L")
        pd.myCelText_ForVB("(서명)", rowTop, rowTop + 8, 88, 95, "R")
        pd.myDrawPic(sign, rowTop, rowTop + 8, 75, 90)
    End Sub

End Class
