Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient

Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.dataModule
Imports pelnodexModCommon.CommandButtons
Imports pelnodexModCommon.controlCommon

Imports pelnodexModComSpread.modComSpread

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports System.IO

Partial Public Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Fills nsolR in place from the first joined it/ich row for nsolR.Chart and
    ''' nsolR.AdmissionDate, keeping only rows whose ch_startymd to ch_endymd span covers nsolR.Symd
    ''' and whose ch_jabo is below '1'. Chart, AdmissionDate, Symd and bsCode must already be set,
    ''' because the query and the doctor lookup read them. When no row matches, it returns False and
    ''' leaves nsolR unchanged.
    ''' </summary>
    Private Function ibwonRead(ByRef nsolR As stayOverListRecord) As Boolean
        Dim tmpDt As New DataTable
        Dim strSQL As String

        strSQL = " SELECT it_auto, it_suname, it_jinchal, it_birthday, it_sex, ch_saup, ch_kwamok FROM it, ich "
        strSQL = strSQL & " WHERE it_auto = ch_itauto "
        strSQL = strSQL & " AND it_chart = '" & nsolR.Chart & "' "
        ' AdmissionDate is concatenated without quotes, unlike every other value here, so it must
        ' already be a bare digit string for the statement to parse.
        strSQL = strSQL & " AND it_ibymd = " & nsolR.AdmissionDate & " "
        strSQL = strSQL & " AND ch_startymd <= '" & nsolR.Symd & "' "
        ' An empty ch_endymd counts as open-ended. Dates are compared as fixed-width yyyyMMdd
        ' text, which sorts the same as the calendar, so a Symd in any other format would break
        ' the range test.
        strSQL = strSQL & " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & nsolR.Symd & "' )) "
        strSQL = strSQL & " AND ch_jabo < '1' "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            tmpDt = Nothing
            Return False
        End If

        Dim tmpBirth As String
        tmpBirth = Trim(tmpDt.Rows(0)("it_birthday") & "")

        nsolR.itAuto = tmpDt.Rows(0)("it_auto")
        nsolR.Saup = Trim(tmpDt.Rows(0)("ch_saup") & "")
        nsolR.Suname = Trim(tmpDt.Rows(0)("it_suname") & "")
        nsolR.Sex = Trim(tmpDt.Rows(0)("it_sex") & "")
        ' Age is computed against SelectedStay.Symd, not nsolR.Symd, and only the first three
        ' characters of AgeCalculate's result are passed to myVal.
        nsolR.Age = myVal(Microsoft.VisualBasic.Left(AgeCalculate(SelectedStay.Symd, tmpBirth), 3))
        nsolR.Kwamok = Trim(tmpDt.Rows(0)("ch_kwamok") & "")
        Dim jinchal As String
        ' The doctor is resolved in two steps: bshJinchalSeek returns a code for the chart,
        ' admission date, start date and bsCode, and doctorNameSeek turns that code into the name
        ' valid on Symd.
        jinchal = bshJinchalSeek(myCon, nsolR.Chart, nsolR.AdmissionDate, nsolR.Symd, nsolR.bsCode)

        nsolR.Doctor = doctorNameSeek(jinchal, nsolR.Symd)

        tmpDt = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Uses the same filter as ibwonRead but returns only ch_kwamok. Saup is ByRef and is written
    ''' only on a match, so when nothing matches the caller's Saup keeps its old value and the
    ''' result is an empty string.
    ''' </summary>
    Private Function chKwamokSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, ByRef Saup As String) As String
        Dim tmpDt As New DataTable
        Dim strSQL As String

        strSQL = " SELECT ch_saup, ch_kwamok FROM it, ich "
        strSQL = strSQL & " WHERE it_auto = ch_itauto "
        strSQL = strSQL & " AND it_chart = '" & Chart & "' "
        strSQL = strSQL & " AND it_ibymd = " & Ibymd & " "
        strSQL = strSQL & " AND ch_startymd <= '" & Ymd & "' "
        strSQL = strSQL & " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & Ymd & "' )) "
        strSQL = strSQL & " AND ch_jabo < '1' "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            chKwamokSeek = ""
        Else
            chKwamokSeek = Trim(tmpDt.Rows(0)("ch_kwamok") & "")
            Saup = Trim(tmpDt.Rows(0)("ch_saup") & "")
        End If

        tmpDt = Nothing
    End Function
    ''' <summary>
    ''' Copies wj_tel and wj_hptel from the first wj row for the chart into nsolR.Tel and
    ''' nsolR.hpTel. When the chart has no row, it returns False and leaves both fields unchanged.
    ''' </summary>
    Private Function injukRead(ByRef nsolR As stayOverListRecord) As Boolean
        Dim tmpDt As New DataTable
        Dim strSQL As String

        strSQL = " SELECT wj_tel, wj_hptel FROM wj "
        strSQL = strSQL & " WHERE wj_chart = '" & nsolR.Chart & "' "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            tmpDt = Nothing
            Return False
        End If

        nsolR.Tel = Trim(tmpDt.Rows(0)("wj_tel") & "")
        nsolR.hpTel = Trim(tmpDt.Rows(0)("wj_hptel") & "")

        tmpDt = Nothing
        Return True
    End Function
    ''' <summary>
    ''' Finds the stay record for a chart and admission date whose sol_symd to sol_eymd span
    ''' contains Ymd, skipping rows with sol_dc '1', and converts it with solReadFromRs. nsolR is
    ''' replaced only when a row exists; otherwise False is returned.
    ''' </summary>
    Private Function solReadFromChart(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, ByRef nsolR As stayOverListRecord) As Boolean
        Dim tmpDt As New DataTable
        Dim strSQL As String

        strSQL = " SELECT * FROM stayoverlist "
        strSQL = strSQL & " WHERE sol_chart = '" & Chart & "' "
        strSQL = strSQL & " AND sol_ibymd = '" & Ibymd & "' "
        strSQL = strSQL & " AND sol_symd <= '" & Ymd & "' "
        strSQL = strSQL & " AND sol_eymd >= '" & Ymd & "' "
        strSQL = strSQL & " AND sol_dc <> '1' "
        ' Only row 0 is used. Because DESC applies to sol_stime alone, the record with the
        ' earliest sol_symd wins among overlapping records, and on equal start dates the one with
        ' the latest sol_stime wins.
        strSQL = strSQL & vbLf & " ORDER BY sol_symd, sol_stime DESC "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            tmpDt = Nothing '<-- 메모리 해제
            Return False
        End If

        solReadFromChart = True

        nsolR = solReadFromRs(tmpDt.Rows(0), False)

        tmpDt = Nothing '<-- 메모리 해제
    End Function
    ''' <summary>
    ''' Looks up a stay record by its sol_auto key. A record flagged sol_dc '1' is treated as
    ''' absent, so the caller gets False and nsolR stays as it was.
    ''' </summary>
    Private Function solReadFromAuto(ByVal solAuto As Double, ByRef nsolR As stayOverListRecord) As Boolean
        Dim tmpDt As New DataTable
        Dim strSQL As String

        strSQL = " SELECT * FROM stayoverlist "
        strSQL = strSQL & " WHERE sol_auto = " & solAuto & " "
        strSQL = strSQL & " AND sol_dc <> '1' "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            tmpDt = Nothing '<-- 메모리 해제
            Return False
        End If

        solReadFromAuto = True

        nsolR = solReadFromRs(tmpDt.Rows(0), False)

        tmpDt = Nothing '<-- 메모리 해제
    End Function
    ''' <summary>
    ''' With no argument, clears the patient header and stamps the return date and time with now.
    ''' Any other Gubun, such as the '1' that btnCancel passes, keeps the header and sets the return
    ''' date to the 9999-12-31 marker. Both paths then reset the stay dates to now and blank the
    ''' guardian, reason, staff and signature fields.
    ''' </summary>
    Private Sub stayClear(Optional ByVal Gubun As String = "")

        If Gubun = "" Then
            txt_chart.Text = ""
            txt_suName.Text = ""
            txt_age.Text = ""
            dt_ibYmd.Text = Format(Now, "yyyy-MM-dd")
            txt_bySill.Text = ""
            chk_Goout.Checked = True
            txt_StayingsuName.Text = ""

            dt_RYmd.Value = Format(Now, "yyyy-MM-dd")
            dt_RTime.Text = Format(Now, "HH:mm:ss")
        Else
            ' 9999-12-31 is the same no-return marker that btnRReset writes and that the dt_RYmd
            ' popup handlers shift to 9998 and back.
            dt_RYmd.Value = "9999-12-31"
        End If

        dt_SYmd.Value = Format(Now, "yyyy-MM-dd")
        dt_STime.Text = Format(Now, "HH:mm:ss")
        dt_EYmd.Value = Format(Now, "yyyy-MM-dd")
        dt_ETime.Text = Format(Now, "HH:mm:ss")

        com_GuardianName.Text = ""
        com_Relation.Text = ""
        com_Htel.Text = ""
        com_Stel.Text = ""
        txt_Reason.Text = ""

        ' Exactly one staff field receives the current user's name: Bu '06' fills the doctor box,
        ' '11' fills the nurse box, and any other code fills the charge box.
        com_Doctor.Text = If(CurrentUser.Bu = "06", CurrentUser.Name, "")
        txt_Nurse.Text = If(CurrentUser.Bu = "11", CurrentUser.Name, "")
        txt_Charge.Text = If(CurrentUser.Bu <> "06" AndAlso CurrentUser.Bu <> "11", CurrentUser.Name, "")

        chk귀원.Checked = True

        pictureBoxReset(pic_PatSign)
        pictureBoxReset(pic_GuardSign)
        pictureBoxReset(pic_DoctorSign)
        pictureBoxReset(pic_NurseSign)
        pictureBoxReset(pic_ChargeSign)
    End Sub
    ''' <summary>
    ''' Copies a record into the controls. Digit strings go through myVal and a mask, so bsCode
    ''' 123456789 shows as 123/4567/89 and sTime 93000 shows as 09:30:00; the numeric step restores
    ''' leading zeros that a stored value may lack.
    ''' </summary>
    Private Sub stayDisplay(ByRef nsolR As stayOverListRecord)
        txt_chart.Text = nsolR.Chart
        txt_suName.Text = nsolR.Suname
        txt_age.Text = nsolR.Sex & "/" & nsolR.Age

        dt_ibYmd.Text = Format(myVal(nsolR.AdmissionDate), "0000-00-00")
        txt_bySill.Text = Format(myVal(nsolR.bsCode), "000/0000/00")

        ' Index '1' selects chk_Stayout. Every other value, blank included, selects chk_Goout,
        ' which is also the default that stayClear sets.
        If Trim(nsolR.Index) = "1" Then
            chk_Stayout.Checked = True
        Else
            chk_Goout.Checked = True
        End If

        dt_SYmd.Value = Format(myVal(nsolR.Symd), "0000-00-00")
        dt_STime.Text = Format(myVal(nsolR.sTime), "00:00:00")

        dt_EYmd.Value = Format(myVal(nsolR.Eymd), "0000-00-00")
        dt_ETime.Text = Format(myVal(nsolR.eTime), "00:00:00")

        txt_StayingsuName.Text = nsolR.Suname

        com_GuardianName.Text = nsolR.guardianName
        com_Relation.Text = nsolR.Relation
        com_Htel.Text = nsolR.Tel
        com_Stel.Text = nsolR.hpTel
        txt_Reason.Text = nsolR.Reason


        com_Doctor.Text = nsolR.Doctor
        txt_Nurse.Text = nsolR.Nurse
        txt_Charge.Text = nsolR.Damdang

        ' Check '2' checks chk퇴원; every other value checks chk귀원, matching stayClear's default.
        If nsolR.Check = "2" Then
            chk퇴원.Checked = True
        Else
            chk귀원.Checked = True
        End If

        dt_RYmd.Value = Format(myVal(nsolR.Rymd), "0000-00-00")
        dt_RTime.Text = Format(myVal(nsolR.rTime), "00:00:00")

        '이미지 로딩
        If SelectedStay.patSign IsNot Nothing Then : pictureBoxImageLoading(pic_PatSign, SelectedStay.patSign)
        End If
        ' Signatures come from SelectedStay, not nsolR. A signature that is Nothing leaves its
        ' picture box untouched, so an earlier image stays visible unless pictureBoxReset ran
        ' first, as it does in stayClear.
        If SelectedStay.guardSign IsNot Nothing Then : pictureBoxImageLoading(pic_GuardSign, SelectedStay.guardSign)
        End If
        If SelectedStay.doctorSign IsNot Nothing Then : pictureBoxImageLoading(pic_DoctorSign, SelectedStay.doctorSign)
        End If
        If SelectedStay.nurseSign IsNot Nothing Then : pictureBoxImageLoading(pic_NurseSign, SelectedStay.nurseSign)
        End If
        If SelectedStay.damdangSign IsNot Nothing Then : pictureBoxImageLoading(pic_ChargeSign, SelectedStay.damdangSign)
        End If

    End Sub
    ''' <summary>
    ''' Builds the search range from the two pickers as yyyyMMdd text, which compares correctly as
    ''' strings. If the start is later than the end, it only shows a message, so the grid keeps
    ''' whatever it listed before.
    ''' </summary>
    Private Sub listLoad()
        Dim sDate As String : Dim eDate As String
        sDate = Format(dt_Fymd.Value, "yyyyMMdd")
        eDate = Format(dt_Lymd.Value, "yyyyMMdd")

        If Trim(sDate) > Trim(eDate) Then
            MsgBox("시작일자가 종료일자 보다 큽니다.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        stayListLoad(sDate, eDate)
    End Sub
    ''' <summary>
    ''' Lists every stay record of SelectedStay.Chart not flagged sol_dc '1' whose start date lies
    ''' from Symd to Eymd inclusive, newest first. The grid is emptied before the query, so an empty
    ''' result leaves it blank. Column 8 carries sol_auto, which spr_StayingOver_CellClick reads
    ''' back to reopen a record.
    ''' </summary>
    Private Sub stayListLoad(ByVal Symd As String, ByVal Eymd As String)
        Dim tmpDt As New DataTable
        Dim strSQL As String
        Dim nsolR As New stayOverListRecord

        spr_StayingOver.ActiveSheet.RowCount = 0

        strSQL = " SELECT * FROM stayoverlist "
        strSQL = strSQL & " WHERE sol_chart = '" & SelectedStay.Chart & "' "
        strSQL = strSQL & " AND sol_symd >= '" & Symd & "' "
        strSQL = strSQL & " AND sol_symd <= '" & Eymd & "' "
        strSQL = strSQL & " AND sol_dc <> '1' "
        strSQL = strSQL & " ORDER BY sol_symd DESC, sol_chart ASC "

        tmpDt = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If tmpDt.Rows.Count = 0 Then
            tmpDt = Nothing '<-- 메모리 해제
            Exit Sub
        End If

        Dim i As Integer
        Dim Hh As Integer : Dim Nn As Integer
        Dim sTime As String : Dim rTime As String
        i = -1

        With spr_StayingOver.ActiveSheet
            For Each tmpRow As DataRow In tmpDt.Rows
                ' DoEvents keeps the form painting during long lists, but it also lets other
                ' handlers run while the sheet is half filled.
                Application.DoEvents()

                ' Reset on each row so that a row skipping the duration calculation never shows
                ' the previous row's hours.
                Hh = 0 : Nn = 0

                nsolR = solReadFromRs(tmpRow, True)

                ' Duration is computed only when Check is exactly '1', although the return column
                ' below is filled for any Check of '1' or higher.
                If Trim(nsolR.Check) = "1" Then

                    sTime = nsolR.Symd & nsolR.sTime
                    rTime = nsolR.Rymd & nsolR.rTime

                    ' Date and time digits are joined and masked into yyyy-MM-dd HH:mm:ss, which
                    ' lines up only when sTime and rTime are six digits long. IsDate rejects blank
                    ' or malformed values and leaves the duration empty.
                    If IsDate(Format(myVal(sTime), "0000-00-00 00:00:00")) And _
                       IsDate(Format(myVal(rTime), "0000-00-00 00:00:00")) Then

                        Dim lMin As Integer
                        ' DateDiff with 'n' counts whole minutes from start to return. A return
                        ' earlier than the start gives a negative count, so both parts come out
                        ' zero or negative and the duration cell stays blank.
                        lMin = DateDiff("n", Format(myVal(sTime), "0000-00-00 00:00:00"), Format(myVal(rTime), "0000-00-00 00:00:00"))

                        ' Example: 135 minutes gives Hh 2 and Nn 15, shown as 2:15, while 1500
                        ' minutes shows as 25:00, because hours are not wrapped into days.
                        Hh = lMin \ 60
                        Nn = lMin Mod 60
                    End If

                End If

                ' i starts at -1 and the row count grows by one on each pass, so i always indexes
                ' the row just added.
                i = i + 1 : .RowCount = i + 1
                .Cells(i, 0).Text = Format(myVal(nsolR.AdmissionDate), "0000-00-00")
                .Cells(i, 1).Text = Format(myVal(nsolR.bsCode), "000/0000/00")

                .Cells(i, 2).Text = stayIndexNameSeek(nsolR.Index)

                If Trim(nsolR.Index) = "1" Then .Cells(i, 2).ForeColor = Color.Blue

                .Cells(i, 3).Text = stayCheckNameSeek(nsolR.Check)
                ' '>=' is a text comparison, so any Check that sorts at or after '1' gets red text
                ' and a return time in column 5.
                If Trim(nsolR.Check) >= "1" Then .Cells(i, 3).ForeColor = Color.Red

                .Cells(i, 4).Text = Format(myVal(nsolR.Symd), "0000-00-00") & " " & Format(myVal(nsolR.sTime), "00:00:00")

                If Trim(nsolR.Check) >= "1" Then .Cells(i, 5).Text = Format(myVal(nsolR.Rymd), "0000-00-00") & " " & Format(myVal(nsolR.rTime), "00:00:00")

                ' A stay that returns within the same minute produces 0:00 and is shown blank,
                ' just like a missing duration.
                If Hh > 0 Or Nn > 0 Then
                    .Cells(i, 6).Text = Format(Hh, "#,##0") & ":" & Format(Nn, "00")
                End If

                .Cells(i, 7).Text = nsolR.Reason
                .Cells(i, 8).Text = nsolR.Auto

                ' Row height is fitted to the content, so reasons that soSeek built over several
                ' lines stay readable.
                .SetRowHeight(i, .GetPreferredRowHeight(i))
            Next tmpRow
        End With

        tmpDt = Nothing '<-- 메모리 해제
    End Sub


    Private Sub frmStayingOver_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmStayingOver_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.DesktopLocation = New Point(0, 0)
    End Sub

    Private Sub btn_mSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mSearch.Click
        listLoad()
    End Sub

    Private Sub btn_mSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mSave.Click
        StaySave(True)
    End Sub

    Private Sub btn_mDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mDelete.Click
        stayDelete()
    End Sub

    Private Sub btn_mPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mPrint.Click
        stayPrint()
    End Sub

    Private Sub btn_mExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mExcel.Click
        stayExcel()
    End Sub

    Private Sub btn_mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

    Private Sub btn_PatSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PatSign.Click, btn_GuardSign.Click, btn_ChargeSign.Click, btn_NurseSign.Click, btn_DoctorSign.Click

        ' One handler serves all five sign buttons. The control name is upper-cased, so its case
        ' in the designer does not matter, and the second argument tells signRequest which
        ' signature it is for.
        Select Case UCase(sender.name)
            Case "BTN_PATSIGN" : Call signRequest(pic_PatSign, "PATSIGN")
            Case "BTN_GUARDSIGN" : Call signRequest(pic_GuardSign, "GUARDSIGN")
            Case "BTN_DOCTORSIGN" : Call signRequest(pic_DoctorSign, "DOCTORSIGN")
            Case "BTN_NURSESIGN" : Call signRequest(pic_NurseSign, "NURSESIGN")
            Case "BTN_CHARGESIGN" : Call signRequest(pic_ChargeSign, "CHARGESIGN")
        End Select
    End Sub

    ''' <summary>
    ''' Any exception while resetting a picture box is swallowed, so a failed reset leaves the old
    ''' image in place without notice.
    ''' </summary>
    Private Sub btn_PatSign_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PatSign_Reset.Click, btn_GuardSign_Reset.Click, btn_ChargeSign_Reset.Click, btn_NurseSign_Reset.Click, btn_DoctorSign_Reset.Click
        Try
            Select Case UCase(sender.name)
                Case "BTN_PATSIGN_RESET" : Call pictureBoxReset(pic_PatSign)
                Case "BTN_GUARDSIGN_RESET" : Call pictureBoxReset(pic_GuardSign)
                Case "BTN_DOCTORSIGN_RESET" : Call pictureBoxReset(pic_DoctorSign)
                Case "BTN_NURSESIGN_RESET" : Call pictureBoxReset(pic_NurseSign)
                Case "BTN_CHARGESIGN_RESET" : Call pictureBoxReset(pic_ChargeSign)
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub com_GuardianName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_GuardianName.DropDown
        stayComboSet(com_GuardianName, "sol_guardianname", " sol_chart  = @chart AND sol_guardianname <> '' ", txt_chart.Text)
    End Sub

    Private Sub com_Relation_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Relation.DropDown
        stayComboSet(com_Relation, "sol_relation", " sol_relation <> '' ")
    End Sub

    Private Sub com_Htel_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Htel.DropDown
        stayComboSet(com_Htel, "sol_tel", " sol_chart  = @chart AND sol_tel <> '' ", txt_chart.Text)
    End Sub

    Private Sub com_Stel_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Stel.DropDown
        stayComboSet(com_Stel, "sol_hptel", " sol_chart  = @chart AND sol_hptel <> '' ", txt_chart.Text)
    End Sub

    Sub mNew()
    End Sub

    ''' <summary>
    ''' Prints the grid only when the print dialog returns OK. In the header text, /f1 and /f2
    ''' select the font styles defined before them, /l, /c and /r set the alignment, /n breaks a
    ''' line, and /p and /pc insert the page number and page count.
    ''' </summary>
    Public Sub stayPrint()
        Dim mPrint As New PrintInfo
        Dim mMargin As New PrintMargin
        Dim Header1 As String : Header1 = ""
        Dim Header2 As String : Header2 = ""
        Dim mStyle1 As String : mStyle1 = ""
        Dim mStyle2 As String : mStyle2 = ""
        Dim mDate As String : mDate = ""
        Dim rDate As String : rDate = ""

        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Spread 출력을 위한 프린트 선언   
            mDate = Format(Date.Now, "yyyy년 MM월 dd일")
            rDate = Format(dt_Fymd.Value, "yyyy년 MM월 dd일") & " ~ " & Format(dt_Lymd.Value, "yyyy년 MM월 dd일")

            'Page Header Style
            mStyle1 = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"

            'Column Header Style
            mStyle2 = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"

            'Page Header 부분
            Header1 = mStyle1 & "/f1/c환자별 외출/외박 리스트/n/n/n"

            'Column Header 부분
            '/l 왼쪽 정렬 /c 가운데 /r 오른쪽 정렬
            Header2 = mStyle2 & "/f2/l출력일자 : " & mDate & "/c차트번호 : " & txt_chart.Text & Space(20) & "수진자명 : " & txt_suName.Text & Space(20) & "성/나이 : " & txt_age.Text & "/n/n"
            ' '//' inserts a literal slash, so the right side reads as page number, slash, page
            ' count.
            Header2 = Header2 & mStyle2 & "/f2/l조회기간 : " & rDate & "/rPage: /p///pc/n"

            mMargin.Left = 50    '---left margin
            mMargin.Right = 0    '---right margin
            mMargin.Top = 50     '---top margin 
            mMargin.Bottom = 10  '---bottom margin

            mPrint.PrintType = PrintType.All
            mPrint.Orientation = PrintOrientation.Landscape
            mPrint.ShowRowHeader = PrintHeader.Hide
            mPrint.UseSmartPrint = True
            mPrint.ShowGrid = True      '<--라인그림 출력.
            mPrint.ShowShadows = False  '<--그림자 출력.
            mPrint.Margin = mMargin
            mPrint.Header = Header1 & Header2

            spr_StayingOver.Sheets(0).PrintInfo = mPrint
            spr_StayingOver.PrintSheet(0)
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid to an .xls file. The loop reads each selected block as clip text and writes
    ''' it back into the same cells, with the sheet unprotected throughout. Saving writes data only
    ''' and honors filters. The stream is closed in Finally even if SaveExcel throws, and cancelling
    ''' the dialog writes nothing.
    ''' </summary>
    Public Sub stayExcel()
        Dim strTmpClip As String
        Dim i As Integer

        strTmpClip = ""

        spr_StayingOver.Sheets(0).Protect = False

        With spr_StayingOver.Sheets(0)
            For i = 0 To spr_StayingOver.Sheets(0).SelectionCount - 1
                With spr_StayingOver.Sheets(0).GetSelection(i)
                    strTmpClip = spr_StayingOver.Sheets(0).GetClip(.Row, .Column, .RowCount, .ColumnCount)
                    spr_StayingOver.Sheets(0).Protect = False
                    spr_StayingOver.Sheets(0).SetClip(.Row, .Column, .RowCount, .ColumnCount, strTmpClip)
                End With
            Next

        End With

        Dim oStream As Stream
        Dim oSaveFileDialog1 As New SaveFileDialog()

        oSaveFileDialog1.Filter = "excel files (*.xls)|*.xls"
        oSaveFileDialog1.FilterIndex = 2
        oSaveFileDialog1.RestoreDirectory = True

        If oSaveFileDialog1.ShowDialog() = DialogResult.OK Then
            oStream = oSaveFileDialog1.OpenFile()

            spr_StayingOver.Sheets(0).Protect = False

            Try
                spr_StayingOver.SaveExcel(oStream, FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered Or FarPoint.Excel.ExcelSaveFlags.DataOnly)
            Finally
                oStream.Close()
            End Try
        End If

        strTmpClip = Nothing
    End Sub
End Class
