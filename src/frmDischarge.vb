' Runs a patient discharge through three stages, recorded as jsd_chk '11', '12' and '13' in jsd
' and as it_tedaegi '1', '2' and '3' in it. The mode in Flag picks the path from
' btn_mSave_Click_1. Mode "1" reserves the discharge with JSave. Mode "2" registers it with BSave
' and may then finish it with SimsaSave. Mode "3" finishes it directly. Every path checks the
' chart and admission date (txt_chart, dt_ibYmd) against the ich billing rows first, and the SQL
' text is built from SqlText-escaped values before it runs through My_SELECT and My_EXECUTE.
#Region " Option & Imports "
Option Explicit On

Imports System.Data
Imports MySql.Data.MySqlClient
Imports pelnodexModels
Imports pelnodexModels.Cs2002
Imports pelnodexModels.Cs7001
Imports pelnodexModCommon
#End Region
Public Class frmDischarge

    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Public Flag As String = "" '' 1 = 진료실, 2 = 병동

    ''' <summary>
    ''' Get returns the trimmed text, so JSave compares the trimmed chart, while BSave and SimsaSave
    ''' read txt_chart.Text untrimmed.
    ''' </summary>
    Private Property Chart As String
        Get
            Return txt_chart.Text.Trim
        End Get
        Set(value As String)
            txt_chart.Text = value?.Trim
        End Set
    End Property

    Private Property Suname As String
        Get
            Return txt_suName.Text.Trim
        End Get
        Set(value As String)
            txt_suName.Text = value?.Trim
        End Set
    End Property

    ''' <summary>
    ''' Gives an eight-digit yyyyMMdd string, so string comparisons against stored dates sort the
    ''' same way as the dates do.
    ''' </summary>
    Private ReadOnly Property DischargeYmd As String
        Get
            Return Format(dt_TYmd.Value, "yyyyMMdd")
        End Get
    End Property
    Private ReadOnly Property DischargeTime As String
        Get
            Return Format(dt_TTime.Value, "HHmm")
        End Get
    End Property
    Private ReadOnly Property NowYmd As String
        Get
            Return Now.ToString("yyyyMMdd")
        End Get
    End Property
    ''' <summary>
    ''' Mid returns the first three characters of txt_bySill, or fewer if the text is shorter. The
    ''' value is passed on as the bsCode that messageSending uses to find a station.
    ''' </summary>
    Private ReadOnly Property Dong As String
        Get
            Return Mid(txt_bySill.Text, 1, 3)
        End Get
    End Property

    Private _currentDate As Date
    ''' <summary>
    ''' An unset Date field equals Nothing (the default Date value), so until a value is assigned
    ''' the getter returns the current moment instead.
    ''' </summary>
    Public Property CurrentDate() As Date
        Get
            If _currentDate = Nothing Then
                Return Now
            End If
            Return _currentDate
        End Get
        Set(ByVal Value As Date)
            _currentDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Convert.ToString turns Nothing into an empty string before MySqlHelper.EscapeString escapes
    ''' it, so every value lands inside single-quoted SQL literals.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    ''' <summary>
    ''' Looks for odr rows of this admission whose or_eymd is still on or after the discharge date.
    ''' If any exist and the user agrees, their or_eymd is cut back to the discharge date and
    ''' stamped with the user and a note.
    ''' </summary>
    Private Sub prnEnd(ByVal Chart As String, ByVal Ibymd As String, ByVal Teymd As String)
        Dim dt As DataTable = New DataTable
        Dim sql As String = ""

        sql = sql & vbLf & "SELECT * FROM odr "
        sql = sql & vbLf & "WHERE or_chart = '" & SqlText(Chart) & "' "
        sql = sql & vbLf & "  AND or_ibymd = '" & SqlText(Ibymd) & "' "
        sql = sql & vbLf & "  AND or_ymd >= '" & SqlText(Ibymd) & "' "
        sql = sql & vbLf & "  AND or_eymd >= '" & SqlText(Teymd) & "' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        ' With no open orders there is nothing to end, so the prompt is skipped.
        If dt.Rows.Count = 0 Then Return

        If Msg("완료되지 않은 PRN오더가 존재합니다.!!" & _
               vbCrLf & vbCrLf & "PRN오더를 완료하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return

        sql = ""
        sql = sql & vbLf & "UPDATE odr SET "
        sql = sql & vbLf & "       or_ibymd = '" & SqlText(Ibymd) & "' "
        sql = sql & vbLf & "     , or_eymd = '" & SqlText(Teymd) & "' "
        sql = sql & vbLf & "     , or_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
        sql = sql & vbLf & "     , or_upuser = '" & SqlText(mUsrR.ID) & "' "
        sql = sql & vbLf & "     , or_etc1 = '" & SqlText(mUsrR.ID) & "가 병동에서 퇴원등록' "
        sql = sql & vbLf & "WHERE or_chart = '" & SqlText(Chart) & "' "
        sql = sql & vbLf & "  AND or_ibymd = '" & SqlText(Ibymd) & "' "
        sql = sql & vbLf & "  AND or_ymd >= '" & SqlText(Ibymd) & "' "
        sql = sql & vbLf & "  AND or_eymd >= '" & SqlText(Teymd) & "' "

        My_EXECUTE(myCon, sql, WSREC.DBDir)

        Return
    End Sub

    ''' <summary>
    ''' Queues a discharge notice through MeData.Add. The notice text uses the place word for Flag
    ''' "1" or "2", and Teymd is formatted as 4/2/2 digit groups, so an eight-digit date reads as
    ''' year, month and day.
    ''' </summary>
    Public Sub messageSending(ByVal Chart As String, ByVal Suname As String, ByVal Teymd As String, bsCode As String)

        Dim msbon As String = Nothing
        Dim msbas As String = Nothing
        Dim senderStation As String = ""

        ' Setup174 is compared as a string, so any trimmed value sorting at or above "1" sends
        ' with msbon "-" and no sender station.
        If Trim(WSREC.Setup174) >= "1" Then

            msbon = "-"

        Else

            Select Case Flag
                Case "1"
                    msbon = "11"

                    If Not Trim(bsCode) = "" Then
                        senderStation = bsStationSeek(Mid(bsCode, 1, 3))
                    End If
                    ' An empty bsCode leaves senderStation as "", and VB treats "" as equal to
                    ' Nothing, so in Flag "1" mode no notice is sent unless a station is found.
                    If senderStation = Nothing Then Return
                Case "2"
                    msbon = "21"
            End Select

        End If

        Select Case Flag
            Case "1" : msbas = "진료실에서"
            Case "2" : msbas = "병동에서"
        End Select

        MeData.Add($"{Suname}({Chart})님이 {Val(Teymd):0000년 00월 00일}에 {msbas} 퇴원등록 되었습니다.", Teymd, msbon, senderStation, Nothing)

    End Sub

    ''' <summary>
    ''' Fills com_Jinchal, whose SelectedValue DataCheck later reads as the code for its lookups, so
    ''' this must run before saving.
    ''' </summary>
    Public Sub Environment_Setting()

        MCombox_Doctor(com_Jinchal, True)

    End Sub

    ''' <summary>
    ''' Final discharge step. It moves the ich row from ch_gubun '0' to '2', sets jsd to '13', and
    ''' moves it from it_tedaegi '2' to '3'. The it update only matches if BSave has already set
    ''' it_tedaegi to '2'.
    ''' </summary>
    Private Sub SimsaSave()
        Dim Ymd As String = Format(dt_TYmd.Value, "yyyyMMdd")
        Dim Tetime As String = Format(dt_TTime.Value, "HHmm")
        Dim Chart As String = txt_chart.Text
        Dim IbYmd As String = Format(dt_ibYmd.Value, "yyyyMMdd")

        If Not IsDate(Dtrim(Ymd)) Then
            Msg("퇴원일자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return
        End If

        Dim sql As String = ""
        sql = "" & vbLf & "SELECT * FROM ich "
        sql = sql & vbLf & "WHERE ch_chart = '" & SqlText(Chart) & "' "
        sql = sql & vbLf & "  AND ch_ibymd = '" & SqlText(IbYmd) & "' "
        ' ch_gubun is compared as a string, so '0' and an empty value both count as still
        ' admitted.
        sql = sql & vbLf & "  AND ch_gubun < '1' "
        If My_SELECT(myCon, sql, WSREC.DBDir).Rows.Count = 0 Then
            Msg("현재 입원중으로 등록된 청구관리내역이 없습니다.!!" & vbCrLf & vbCrLf & "입퇴원등록을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return
        End If

        ' OrElse short-circuits, so in ward mode with 병동퇴원 set the confirmation box is never
        ' shown. Example: Tetime "0930" goes through CInt to 930 and appears in the prompt as "09시
        ' 30분".
        If (Flag = "2" AndAlso BaseListR.병동.병동퇴원) OrElse Msg(txt_suName.Text & "(" & txt_chart.Text & "-입원일자:" & Format(CInt(IbYmd), "0000년 00월 00일") & ")님을 " & Format(CInt(Ymd), "0000년 00월 00일") & " " & Format(CInt(Tetime), "00시 00분") & "으로 퇴원 완료 처리 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> DialogResult.No Then
            sql = ""
            sql = sql & vbLf & "UPDATE ich SET "
            sql = sql & vbLf & "      ch_gubun = '2' "
            sql = sql & vbLf & "     ,ch_endymd = '" & SqlText(Ymd) & "' "
            ' Two zero characters are appended to turn HHmm into HHmmss, so "0930" is stored as
            ' "093000".
            sql = sql & vbLf & "     ,ch_tetime = '" & SqlText(Tetime) & "00' "
            sql = sql & vbLf & "WHERE ch_chart = '" & SqlText(Chart) & "' "
            sql = sql & vbLf & "  AND ch_ibymd = '" & SqlText(IbYmd) & "' "
            sql = sql & vbLf & "  AND ch_gubun = '0' "
            My_EXECUTE(myCon, sql, WSREC.DBDir)

                JsdUpdate(Chart, "13", mUsrR.ID)

                sql = $"
UPDATE it SET 
  it_upcert = '{SqlText(mUsrR.ID)}' 
, it_gubun = '2' 
, it_teymd = '{SqlText(Ymd)}' 
, it_tetime = '{SqlText(Tetime)}' 
, it_tedaegi = '3' 
WHERE it_chart = '{SqlText(Chart)}' 
AND it_ibymd = '{SqlText(IbYmd)}' 
AND it_tedaegi = '2'"
                My_EXECUTE(myCon, sql, WSREC.DBDir)

                Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Ward-mode registration. It returns True only after every update has run and the form has
    ''' closed, and btn_mSave_Click_1 relies on that return value before it calls SimsaSave.
    ''' </summary>
    Private Function BSave() As Boolean
        Dim sql As String = Nothing

        Dim Ymd As String = Format(dt_TYmd.Value, "yyyyMMdd")
        Dim Tetime As String = Format(dt_TTime.Value, "HHmm")
        Dim Chart As String = txt_chart.Text
        Dim Suname As String = txt_suName.Text

        Dim IbYmd As String = Format(dt_ibYmd.Value, "yyyyMMdd")

        Dim bsCode As String = Mid(txt_bySill.Text, 1, 3)

        If Not DataCheck(Chart, Ymd) Then
            Return False
        End If

        If Not IsDate(Dtrim(Ymd)) Then
            Msg("퇴원일자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        sql = ""
        sql = sql & vbLf & "SELECT * FROM ich "
        sql = sql & vbLf & "WHERE ch_chart = '" & SqlText(Chart) & "' "
        sql = sql & vbLf & "  AND ch_ibymd = '" & SqlText(IbYmd) & "' "
        sql = sql & vbLf & "  AND ch_gubun < '1' "
        If My_SELECT(myCon, sql, WSREC.DBDir).Rows.Count = 0 Then
            Msg("현재 입원중으로 등록된 청구관리내역이 없습니다.!!" & vbCrLf & vbCrLf & "입퇴원등록을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If Msg(txt_suName.Text & "(" & txt_chart.Text & "-입원일자:" & Format(CInt(IbYmd), "0000년 00월 00일") & ")님을 " & Format(CInt(Ymd), "0000년 00월 00일") & " " & Format(CInt(Tetime), "00시 00분") & "으로 퇴원처리하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return False

        ' When set, this first writes the jsd reservation and sets it_tedaegi to '1'. The it
        ' update further down only matches rows where it_tedaegi = '1', so this order matters.
        If BaseListR.병동.병동부터퇴원진행 Then
            TewonDataSet(Chart, NowYmd, Ymd, Tetime, Suname, Dong)
        End If

        ' Moves the jsd status to '12' ahead of the it update.
        JsdUpdate(Chart, "12", mUsrR.ID)

        sql = ""
        sql = sql & vbLf & "UPDATE it SET"
        sql = sql & vbLf & "   it_incert = '" & SqlText(mUsrR.ID) & "', "
        sql = sql & vbLf & "   it_tedaegi = '2', "
        sql = sql & vbLf & "   it_etc17 = '" & SqlText(Ymd) & "' "
        sql = sql & vbLf & "WHERE it_chart = '" & SqlText(Chart) & "'"
        sql = sql & vbLf & "  AND it_ibymd = '" & SqlText(IbYmd) & "'"
        sql = sql & vbLf & "  AND it_tedaegi = '1'"
        My_EXECUTE(myCon, sql, WSREC.DBDir)

        ' Any consult end date later than the discharge date is pulled back to the discharge date.
        ' Earlier end dates are left alone.
        sql = ""
        sql = sql & vbLf & "UPDATE consult SET "
        sql = sql & vbLf & "       con_endymd = '" & SqlText(Ymd) & "'  "
        sql = sql & vbLf & "WHERE con_chart = '" & SqlText(Chart) & "'  "
        sql = sql & vbLf & "  AND con_ibymd = '" & SqlText(IbYmd) & "' "
        sql = sql & vbLf & "  AND con_endymd > '" & SqlText(Ymd) & "' "
        My_EXECUTE(myCon, sql, WSREC.DBDir)

        ' Setup153 is compared in upper case, so "y" also turns on the ending of PRN orders and
        ' schedules.
        If UCase(WSREC.Setup153) = "Y" Then
            '-- PRN오더 종결 --
            prnEnd(Chart, IbYmd, Ymd)
            '-- 스케쥴 종결 --
            ptScheduleEnd(Chart, Ymd)

            ' When either ward setting is on, the notice is skipped here. TewonDataSet already
            ' sends one when 병동부터퇴원진행 is set.
            If (Not BaseListR.병동.병동퇴원) AndAlso (Not BaseListR.병동.병동부터퇴원진행) Then
                messageSending(Chart, Suname, Ymd, bsCode)
            End If
        End If

        ' The form is closed before True is returned, and the caller may still call SimsaSave
        ' afterwards.
        Me.Close()

        Return True

    End Function

    Private Function IsTewonMessageValid() As Boolean
        Return Msg("퇴원일자 이후의 오더가 있습니다.
그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") <> DialogResult.No
    End Function

    ''' <summary>
    ''' Returns False only when the user declines one of the two warnings. It warns about orders
    ''' after the discharge date and about meals after it.
    ''' </summary>
    Private Function DataCheck(ByVal Chart As String, ByVal Teymd As String) As Boolean
        Dim dt As DataTable
        Dim sql As String

        Dim Code As String = com_Jinchal.SelectedValue

        Dim drSaup As String = DoctorSaupSeek3(Code, Teymd)
        ' The subject code is compared as a string: values below "80" pick JinryoDir and all
        ' others pick MisDir. The doctor's saup value is then appended.
        Dim jrDir As String = If(doctorKwamokSeek(Code, Teymd) < "80", WSREC.JinryoDir, WSREC.MisDir) & drSaup

        ' Gives the first day of the month after dt_TYmd, so both the discharge month's jrYYYYMM
        ' table and the next month's table are checked.
        Dim nextYmd As String = Format(dt_TYmd.Value.AddMonths(1), "yyyyMM01")

        For Each ymd In {Teymd, nextYmd}
            Dim tableName As String = $"jr{Microsoft.VisualBasic.Left(ymd, 6)}"

            If JrRepository.IsOverDateOrderExists(jrDir, tableName, Chart, Teymd) Then
                If IsTewonMessageValid() Then
                    ' Once the user accepts the warning for one table, Exit For skips checking the
                    ' next table.
                    Exit For
                Else
                    Return False
                End If
            End If
        Next

        ' A meal counts only if at least one of the three bl_*_gubun slots is non-empty and that
        ' slot's cancel flag is not '1'.
        sql = " SELECT 1 FROM besiklist"
        sql = sql & vbLf & " WHERE bl_chart = '" & SqlText(Chart) & "' "
        sql = sql & vbLf & " AND bl_ymd > '" & SqlText(Teymd) & "' "
        sql = sql & vbLf & " AND ((bl_b_gubun <> '' and bl_b_cancel <> '1') " &
                                     " or (bl_l_gubun <> '' and bl_l_cancel <> '1') " &
                                     " or (bl_d_gubun <> '' and bl_d_cancel <> '1') ) "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            If Msg("퇴원일자 이후의 식이가 있습니다.
그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Clinic-mode reservation. It validates the dates, asks for confirmation, writes a new
    ''' reservation only when no jsd row with status '11', '12' or '13' exists for that day, and
    ''' closes the form on every path that gets past the confirmation.
    ''' </summary>
    Private Sub JSave()
        Dim dt As DataTable = New DataTable
        Dim sql As String

        Dim IbYmd As String = Format(dt_ibYmd.Value, "yyyyMMdd")

        If Not DataCheck(Chart, DischargeYmd) Then
            Return
        End If

        ' Both values are yyyyMMdd strings, so a text comparison catches a discharge date that
        ' falls before the admission date.
        If Not IsDate(Dtrim(DischargeYmd)) OrElse IbYmd > DischargeYmd Then
            Msg("퇴원일자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Return
        End If

        If Msg($"{txt_suName.Text}({Chart}-입원일자:{Format(CInt(IbYmd), "0000년 00월 00일")})님을 {Format(CInt(DischargeYmd), "0000년 00월 00일")} {Format(CInt(DischargeTime), "00시 00분")}으로 퇴원예약하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Return

        sql = " SELECT jsd_chart, jsd_ymd, jsd_chk FROM jsd "
        sql = sql & vbLf & " WHERE jsd_chart = '" & SqlText(Chart) & "'"
        sql = sql & vbLf & " AND jsd_ymd= '" & SqlText(DischargeYmd) & "' "
        sql = sql & vbLf & " AND jsd_gubun = '2' "
        sql = sql & vbLf & " AND jsd_chk IN ('11','12','13')"
        dt = My_SELECT(myCon, sql, WSREC.DBDir)
        ' When an existing status row is found, only a message is shown and nothing is written.
        If dt.Rows.Count > 0 Then
            Select Case Trim(dt.Rows(0)("jsd_chk") & "")
                Case "11" : Msg($"{Suname}님 병동에서 퇴원처리 진행중입니다.!!", MessageBoxButtons.OK, 1, "")
                Case "12" : Msg($"{Suname}님 심사과에서 퇴원처리 진행중입니다.!!", MessageBoxButtons.OK, 1, "")
                Case "13" : Msg($"{Suname}님 퇴원처리 완료 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                Case Else : TewonDataSet(Chart, NowYmd, DischargeYmd, DischargeTime, Suname, Dong)
            End Select
        Else
            TewonDataSet(Chart, NowYmd, DischargeYmd, DischargeTime, Suname, Dong)
        End If

        dt.Dispose()
        dt = Nothing

        Me.Close()

    End Sub


    ''' <summary>
    ''' Finds the ich/it admission that is active on Ymd (today as passed in) with ch_jabo below
    ''' '2', and uses the first row. It then replaces that day's jsd row with status '11', logs it,
    ''' and marks it_tedaegi '1'. The notice is sent even when no row matched.
    ''' </summary>
    Private Sub TewonDataSet(ByVal Chart As String, ByVal Ymd As String, ByVal Teymd As String, ByVal Tetime As String, ByVal Suname As String, ByVal BsCode As String)
        Dim dt As DataTable
        Dim sql As String

        sql = " SELECT it_auto, it_ibymd, it_birthday, it_jinchal, it_sex, ch_saup, ch_yuhyung FROM it, ich "
        sql = sql & " WHERE it_auto = ch_itauto "
        sql = sql & " AND it_chart = '" & SqlText(Chart) & "' "
        sql = sql & " AND it_ibymd <= '" & SqlText(Ymd) & "' "
        sql = sql & " AND ch_startymd <= '" & SqlText(Ymd) & "' "
        ' An empty ch_endymd means the billing period is still open.
        sql = sql & " AND (ch_endymd = '' OR ch_endymd >= '" & SqlText(Ymd) & "') "
        sql = sql & " AND ch_jabo < '2' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim Dr As DataRow = dt.Rows(0)

            ' Val of the first three characters of AgeCalculate's result gives the numeric age,
            ' which is then stored back as a string.
            Dim Nai As String = Val(Mid(AgeCalculate(Ymd, Dr("it_birthday")), 1, 3))
            Dim Saup As String = Trim(Dr("ch_saup") & "")
            Dim Yuhyung As String = Trim(Dr("ch_yuhyung") & "")
            Dim Jinchal As String = Trim(Dr("it_jinchal") & "")
            Dim Sex As String = Trim(Dr("it_sex") & "")
            Dim Kwamok As String = doctorKwamokSeek(Jinchal, Ymd)

            ' Removing the row first means that only one gubun '2' row per chart and date remains
            ' after the REPLACE.
            sql = " DELETE FROM jsd "
            sql = sql & " WHERE jsd_chart = '" & SqlText(Chart) & "' "
            sql = sql & " AND jsd_ymd = '" & SqlText(Teymd) & "' "
            sql = sql & " AND jsd_gubun = '2'  "
            My_EXECUTE(myCon, sql, WSREC.DBDir)

            sql = " REPLACE jsd SET "
            sql = sql & " jsd_saup = '" & SqlText(Saup) & "', "
            sql = sql & " jsd_ymd = '" & SqlText(Teymd) & "', "
            sql = sql & " jsd_gubun = '2', "
            sql = sql & " jsd_chk = '11', "
            sql = sql & " jsd_time = '" & SqlText(Tetime) & "', "
            sql = sql & " jsd_chart = '" & SqlText(Chart) & "', "
            sql = sql & " jsd_yuhyung = '" & SqlText(Yuhyung) & "', "
            sql = sql & " jsd_jongbl = '', "
            sql = sql & " jsd_jinchal = '" & SqlText(Jinchal) & "', "
            sql = sql & " jsd_suname = '" & SqlText(Suname) & "', "
            sql = sql & " jsd_jumin = '', "
            sql = sql & " jsd_sex = '" & SqlText(Sex) & "', "
            sql = sql & " jsd_nai = '" & SqlText(Nai) & "', "
            sql = sql & " jsd_kwamok = '" & SqlText(Kwamok) & "', "
            sql = sql & " jsd_etc1 = '', "
            sql = sql & " jsd_etc2 = '', "
            sql = sql & " jsd_etc3 = '' "
            My_EXECUTE(myCon, sql, WSREC.DBDir)

            ' The WHERE clause passed to the log matches the row just written, by saup, date,
            ' gubun, status '11', time and chart.
            Dim jsdLog As clsJsdLog = New clsJsdLog
            sql = " WHERE jsd_saup = '" & SqlText(Saup) & "' "
            sql = sql & " AND jsd_ymd = '" & SqlText(Teymd) & "' "
            sql = sql & " AND jsd_gubun = '2' "
            sql = sql & " AND jsd_chk = '11' "
            sql = sql & " AND jsd_time = '" & SqlText(Tetime) & "' "
            sql = sql & " AND jsd_chart = '" & SqlText(Chart) & "' "
            jsdLog.Save("A", mUsrR.ID, "fentaDex", sql)

            ' it_etc17 holds the discharge date. BSave overwrites it again when it moves
            ' it_tedaegi to '2'.
            sql = " UPDATE it SET"
            sql = sql & " it_tedaegi = '1', "
            sql = sql & " it_etc17 = '" & SqlText(Teymd) & "' "
            sql = sql & " WHERE it_auto = '" & SqlText(Dr("it_auto")) & "'"
            sql = sql & " AND it_chart = '" & SqlText(Chart) & "'"
            sql = sql & " AND it_ibymd = '" & SqlText(Dr("it_ibymd")) & "'"
            My_EXECUTE(myCon, sql, WSREC.DBDir)
        End If
        dt = Nothing

        messageSending(Chart, Suname, Teymd, BsCode)
    End Sub

    ''' <summary>
    ''' Loads any discharge entry dated on or after CurrentDate. When one exists, the pickers show
    ''' its stored date and time instead of today's values.
    ''' </summary>
    Private Sub mSearch()
        Dim dt As DataTable = New DataTable
        Dim sql As String

        sql = ""
        sql = sql & vbLf & "SELECT jsd_chart, jsd_jinchal, jsd_ymd, jsd_time, jsd_chk"
        sql = sql & vbLf & "FROM jsd"
        sql = sql & vbLf & "WHERE jsd_chart = '" & SqlText(txt_chart.Text) & "'"
        sql = sql & vbLf & String.Format("AND jsd_ymd >= '{0}' ", Format(CurrentDate, "yyyyMMdd"))
        sql = sql & vbLf & "AND jsd_gubun = '2' "
        sql = sql & vbLf & " AND jsd_chk <> '' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt_TYmd.Text = Format(CurrentDate, "yyyy-MM-dd")
            dt_TTime.Text = Format(Now, "HH:mm")
            LabelX6.Visible = False
            LabelX7.Visible = False
            btn_mCancel.Visible = False
        Else
            dt_TYmd.Text = Dtrim(dt.Rows(0)("jsd_ymd"))
            dt_TTime.Text = Ttrim(dt.Rows(0)("jsd_time"))
            LabelX6.Visible = True
            LabelX7.Visible = True

            ' In ward mode an existing reservation locks the date and time, so BSave uses the
            ' stored values.
            If Flag = "2" Then
                dt_TYmd.Enabled = False
                dt_TYmd.BackColor = Color.Gray
                dt_TTime.Enabled = False
                dt_TTime.BackColor = Color.Gray
            End If

            ' Codes other than '11', '12' and '13' leave LabelX7's text unchanged.
            Select Case dt.Rows(0)("jsd_chk")
                Case "11" : LabelX7.Text = "병동에서 퇴원처리 진행중입니다."
                Case "12" : LabelX7.Text = "심사과에서 퇴원처리 진행중입니다."
                Case "13" : LabelX7.Text = "퇴원처리 완료 되었습니다."
            End Select

        End If

        dt = Nothing
    End Sub

    ''' <summary>
    ''' In Flag "2" mode, SimsaSave runs straight after a successful BSave only when 병동퇴원 is set.
    ''' Flag "3" skips registration and goes straight to SimsaSave.
    ''' </summary>
    Private Sub btn_mSave_Click_1(sender As Object, e As EventArgs) Handles btn_mSave.Click
        Select Case Flag
            Case "1" : Call JSave()
            Case "2"
                If BSave() Then
                    If BaseListR.병동.병동퇴원 Then
                        btn_mSave.Text = "퇴원완료"
                        SimsaSave()
                    End If
                End If
            Case "3"
                btn_mSave.Text = "퇴원완료"
                SimsaSave()
            Case Else
        End Select

    End Sub
''' <summary>
''' 종료
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
    Private Sub btn_mExit_Click_1(sender As Object, e As EventArgs) Handles btn_mExit.Click

        Me.Close()

    End Sub
''' <summary>
''' load 시점 
''' </summary>
''' <param name="sender"></param>
''' <param name="e"></param>
    Private Sub frmDischarge_Load(sender As Object, e As EventArgs) Handles Me.Load

        Call mSearch()

    End Sub

    Private Sub btn_mCancel_Click(sender As Object, e As EventArgs) Handles btn_mCancel.Click
        Dim dt As New DataTable
        Dim chartNo = txt_chart.Text
        Dim sql = "SELECT jsd_chart, jsd_suname,  jsd_jinchal, jsd_ymd, jsd_time, jsd_chk FROM jsd
            WHERE jsd_chart = @Chart
            AND jsd_gubun = '2' AND jsd_chk  IN ('11','12','13') "


        Dim list = DpQuery(Of Jsd)(myCon, sql, New With {.Chart = chartNo}, "cs2002")
        Dim rowCount = list.Count()

    End Sub


End Class
