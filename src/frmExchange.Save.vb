Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Partial Public Class frmExchange
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Checks the entry, then writes one bsh row and returns True only after the log entry, the it
    ''' refresh and any record transfer are done. If the stay already has a row on the chosen date,
    ''' that row is overwritten; otherwise a new row is inserted. Every check that fails shows a
    ''' message and returns False before any write.
    ''' </summary>
    Public Function mSave() As Boolean
        Dim tChart As String = ""
        Dim tYmd As String = ""
        Dim tIbymd As String = ""
        Dim tTeymd As String = ""
        Dim tDong As String = ""
        Dim tSil As String = ""
        Dim tBed As String = ""
        Dim tBscode As String = ""
        Dim tJinchal As String = ""
        Dim tTime As String = ""
        Dim tSayu As String = ""
        Dim tGubun As String = ""
        Dim tSaup As String = ""
        Dim tKwamok As String = ""
        Dim tStart As String = ""
        Dim tEnd As String = ""
        Dim itR As modExchange.itRecord
        Dim tempBshR As modExchange.bshRecord
        Dim prevBshR As modExchange.bshRecord
        Dim tSql As String = ""
        Dim tCode As String = ""
        Dim tmpCode As String = "0"
        Dim tReason1 As String = ""
        Dim tReason2 As String = ""
        Dim tDeferBed As String = "0"

        itR = New modExchange.itRecord
        tempBshR = New modExchange.bshRecord
        prevBshR = New modExchange.bshRecord

        tChart = txtChart.Text
        If Trim(txtDong.Text) = "" Then
            tDong = ""
        Else
            ' Val keeps only the leading number, and Format pads it to a fixed width. For example,
            ' "5" becomes "005", so a ward code entered by the user is always three characters.
            tDong = Format(Val(txtDong.Text), "000")
        End If
        If Trim(txtSil.Text) = "" Then
            tSil = ""
        Else
            tSil = Format(Val(Trim(txtSil.Text)), "0000")
        End If
        If Trim(txtBed.Text) = "" Then
            tBed = ""
        Else
            tBed = Format(Val(Trim(txtBed.Text)), "00")
        End If
        ' The parts are joined with no separator. Ward "5", room "101" and bed "1" give "005" &
        ' "0101" & "01" = "005010101". Only a fully entered code is 9 characters long.
        tBscode = tDong & tSil & tBed
        tYmd = Format(dtpYmd.Value, "yyyyMMdd")
        tJinchal = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)
        tTime = Format(dtpTime.Value, "HHmm")
        tSayu = Trim(txtSayu.Text)
        tIbymd = Format(dtpIbymd.Value, "yyyyMMdd")
        ' The discharge date comes from the picker text with hyphens removed. The check below
        ' decides whether it holds a real date.
        tTeymd = Replace(dtpTeymd.Text, "-", "")
        ' When the checkbox is hidden, tDeferBed keeps "0". A hidden checkbox therefore never
        ' writes "1" into bsh_etc3.
        If chkNotDeferBed.Visible = True Then
            tDeferBed = If(chkNotDeferBed.Checked, "1", "0")
        End If

        ' Both dates are fixed-width yyyyMMdd text, so comparing them as strings matches date
        ' order. For example, "20240301" < "20240305".
        If Trim(tYmd) < Trim(tIbymd) Then
            MsgBox("적용일자가 입원일자( " & Format(Val(tIbymd), "0000년 00월 00일") & ")보다 작습니다.!!", vbInformation, "샘 플 회 사")
            mSave = False
            Exit Function
        End If
        ' A blank discharge date gives Val("") = 0, which formats as "0000-00-00". IsDate rejects
        ' that, so the upper-bound check only runs when a real discharge date exists. "20240310"
        ' becomes "2024-03-10" and is checked.
        If IsDate(Format(Val(tTeymd), "0000-00-00")) Then
            If Trim(tYmd) > Trim(tTeymd) Then
                MsgBox("적용일자가 퇴원일자(" & Format(Val(tTeymd), "0000년 00월 00일") & ")보다 큽니다.!!", vbInformation, "샘 플 회 사")
                mSave = False
                Exit Function
            End If
        End If
        If Not IsDate(Format(Val(tYmd), "0000-00-00")) Then
            MsgBox("적용일자를 확인하세요.!!!", vbInformation, "샘 플 회 사")
            dtpYmd.Focus()
            mSave = False
            Exit Function
        End If
        ' At least one of the department and the bed code must be given. Either one alone is
        ' enough.
        If Trim(tJinchal) = "" And Trim(tBscode) = "" Then
            MsgBox("진료실이나 병동중 하나는 입력하세요.!!", vbInformation, "샘 플 회 사")
            mSave = False
            Exit Function
        End If
        ' maxBedSeek only runs for a full 9-character code split as 3/4/2. A ward and room without
        ' a bed (7 characters) skips it.
        If Trim(tBscode) <> "" And Len(tBscode) = 9 Then
            If Not modExchange.maxBedSeek(Mid(tBscode, 1, 3), Mid(tBscode, 4, 4), Mid(tBscode, 8, 2), tYmd) Then
                mSave = False
                Exit Function
            End If
        End If

        ' itR receives the admission row for this chart and admission date. Its Auto and Chart
        ' values key every bsh read and write below.
        If modExchange.itReadFromChart(itR, tChart, tIbymd) = False Then
            mSave = False
            Exit Function
        End If
        ' With prevData True, this finds the newest row on or before tYmd, which is the state
        ' being changed from. When a row already exists on tYmd, it can be that same row. If no
        ' such row exists, the save stops.
        If bshReadFromIt(prevBshR, itR, tYmd, True) = False Then
            mSave = False
            Exit Function
        End If
        ' This reads only a row dated exactly tYmd. The result is ignored: when no row is found,
        ' tempBshR keeps the record created above. Its Auto value then picks insert or update.
        Call bshReadFromIt(tempBshR, itR, tYmd)

        '** 변경일자 재조정
        If BaseListR.EMR인증.사용 Then
            ' Under EMR certification, a row on the same date with a different time can become a
            ' separate row. Answering Yes zeroes Auto, so the insert branch runs instead of
            ' overwriting that row.
            If tempBshR.Auto > 0 Then
                If tempBshR.Time <> tTime Then
                    If Msg("동일한 일자에 병실을 추가하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        tempBshR.Auto = 0
                    End If
                End If
            End If
        End If

        ' Gubun codes: "3" means department and bed both changed, "2" only the department, "1"
        ' only the bed code, "0" neither. For example, previous department "01" and new "02" with
        ' the same bed code gives "2".
        tGubun = "0"
        If Trim(prevBshR.Jinchal) <> Trim(tJinchal) And Trim(prevBshR.bsCode) <> Trim(tBscode) Then
            tGubun = "3"
        ElseIf Trim(prevBshR.Jinchal) <> Trim(tJinchal) Then
            tGubun = "2"
        ElseIf Trim(prevBshR.bsCode) <> Trim(tBscode) Then
            tGubun = "1"
        End If

        tReason1 = ""
        tReason2 = ""
        ' The reason group counts only when it is visible. The first option needs text and stores
        ' "M" plus that text. The second option stores "E", and any other choice stores "W".
        If grpBedReason.Visible = True Then
            If optBedReason0.Checked = True Then
                If Trim(txtReason.Text) = "" Then
                    MsgBox("자동차보험 2,3인실 입원사유 내용을 기재하여야 합니다.!!", vbInformation, "샘 플 회 사")
                    mSave = False
                    Exit Function
                Else
                    tReason1 = "M"
                    tReason2 = Trim(txtReason.Text)
                End If
            ElseIf optBedReason1.Checked = True Then
                tReason1 = "E"
            Else
                tReason1 = "W"
            End If
        End If

        ' This fails when another patient's open stay holds this bed code on tYmd. A blank bed
        ' code always passes.
        If Not bsCodeExistSeek(tBscode, tYmd) Then
            mSave = False
            Exit Function
        End If

        '** BSH 테이블 Insert
        If tempBshR.Auto = 0 Then
            ' Initialize clears everything read earlier, so each field is then set from the form,
            ' itR or prevBshR. The "from" fields record the state before this change.
            tempBshR.Initialize()
            tempBshR.Auto = 0
            tempBshR.itAuto = itR.Auto
            tempBshR.Chart = itR.Chart
            tempBshR.AdmissionDate = itR.AdmissionDate
            tempBshR.Ymd = tYmd
            tempBshR.bsCode = tBscode
            tempBshR.Jinchal = tJinchal
            tempBshR.Time = tTime
            tempBshR.Sayu = GetStr(tSayu)
            tempBshR.Gubun = tGubun
            tempBshR.fromJinchal = prevBshR.Jinchal
            tempBshR.fromBsCode = prevBshR.bsCode
            tempBshR.Status = "0"
            tempBshR.Suname = itR.Suname
            tempBshR.Jumin = itR.Jumin
            tempBshR.inUser = mUsrR.ID
            tempBshR.Etc1 = tReason1
            tempBshR.Etc2 = tReason2
            tempBshR.Etc3 = Trim(tDeferBed)

            tSql = ""
            ' bsh_auto is sent as NULL so the database assigns the key. Under MySQL REPLACE, an
            ' existing row that clashes on a unique key is deleted before the insert.
            tSql = tSql & vbLf & "REPLACE INTO bsh "
            tSql = tSql & vbLf & " ( bsh_auto, bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc1, bsh_etc2, bsh_etc3, bsh_jinchal, bsh_time, bsh_sayu, bsh_dc, bsh_indate, "
            tSql = tSql & vbLf & " bsh_update, bsh_dcdate, bsh_inuser, bsh_upuser, bsh_dcuser, bsh_insign, bsh_upsign, bsh_dcsign, bsh_incert, bsh_upcert, bsh_dccert, bsh_etc4, bsh_etc5, "
            tSql = tSql & vbLf & " bsh_gubun, bsh_fromjinchal, bsh_frombscode, bsh_status, bsh_request, bsh_reply, bsh_reqdate, bsh_repdate, bsh_requser, bsh_repuser, bsh_reqsign, bsh_repsign, "
            tSql = tSql & vbLf & " bsh_reqcert, bsh_repcert, bsh_etc6, bsh_etc7, bsh_etc8, bsh_etc9, bsh_etc10 ) "
            tSql = tSql & vbLf & " VALUES ( "
            ' Chart and Etc2 are escaped here, and Sayu goes through SqlText. Every other value is
            ' inserted as it stands.
            tSql = tSql & vbLf & " NULL, " & tempBshR.itAuto & ", '" & MySqlHelper.EscapeString(tempBshR.Chart) & "', '" & tempBshR.AdmissionDate & "', '" & tempBshR.Ymd & "', '" & tempBshR.bsCode & "', '" & tempBshR.Etc1 & "', '" & MySqlHelper.EscapeString(tempBshR.Etc2) & "', '" & tempBshR.Etc3 & "', '" & tempBshR.Jinchal & "', '" & tempBshR.Time & "', "
            tSql = tSql & vbLf & " '" & SqlText(tempBshR.Sayu) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & tempBshR.inUser & "', '', '', NULL, NULL, NULL, '', '', '', '', '', '" & tempBshR.Gubun & "', '" & tempBshR.fromJinchal & "', "
            tSql = tSql & vbLf & " '" & tempBshR.fromBsCode & "', '" & tempBshR.Status & "', '', '', '', '', '', '', NULL, NULL, '', '', '', '', '', '', '' ) "
            ' tempBshR.Auto is still 0 after this statement. The lookup that follows finds the new
            ' row by stay and date, so the log entry and later steps refer to the stored row.
            My_EXECUTE(myCon, tSql, WSREC.DBDir)

            '** Auto Index 만들기
            tempBshR.Auto = modExchange.bshAutoSeek(tempBshR.itAuto, tempBshR.Chart, tempBshR.AdmissionDate, tempBshR.Ymd, tmpCode)

            tCode = Trim(tGubun)

            Select Case tCode
                ' A department change (gubun "2" or "3") leaves a notice in addorder, addressed to
                ' the department being left (fromJinchal).
                Case "2", "3"
                    '전과진료실이면 진료부서에 진료변경사유 인계
                    tStart = " 전과진료실 : " & doctorNameSeek(tempBshR.fromJinchal, tempBshR.Ymd) & vbCrLf & vbCrLf & " 전과일자 : " & Format(Val(tempBshR.Ymd), "0000년 00월 00일") & vbCrLf & vbCrLf & " 요청내용 : " & tempBshR.Request

                    tSql = ""
                    tSql = tSql & vbLf & "REPLACE INTO addorder "
                    tSql = tSql & vbLf & " ( ad_auto, ad_index, ad_chart, ad_ymd, ad_bscode, ad_jinchal, ad_chk, ad_time, ad_suname, ad_username, ad_message, ad_dc, ad_indate, ad_dcdate, "
                    tSql = tSql & vbLf & " ad_dcuser, ad_etc1, ad_etc2, ad_etc3, ad_etc4, ad_etc5 ) "
                    tSql = tSql & vbLf & " VALUES ( "
                    ' ad_index is the fixed "31". ad_time uses the current clock rather than the
                    ' time chosen on the form.
                    tSql = tSql & vbLf & " NULL, '" & "31" & "', '" & MySqlHelper.EscapeString(tempBshR.Chart) & "', '" & tempBshR.Ymd & "', '" & tempBshR.bsCode & "', '" & tempBshR.fromJinchal & "', 'Y', '" & Format(Now, "HHmm") & "', '" & MySqlHelper.EscapeString(tempBshR.Suname) & "', "
                    tSql = tSql & vbLf & " '" & mUsrR.ID & "', '" & MySqlHelper.EscapeString(tStart) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '', '' ) "
                    My_EXECUTE(myCon, tSql, WSREC.DBDir)
            End Select
        Else
            '** BSH 테이블 Update
            tempBshR.Ymd = tYmd
            ' This overwrites the row already on this date, keyed by its bsh_auto, with the form's
            ' values.
            tempBshR.bsCode = tBscode
            tempBshR.Jinchal = tJinchal
            tempBshR.Time = tTime
            tempBshR.Sayu = GetStr(tSayu)
            tempBshR.Gubun = tGubun

            ' The "from" value moves only when the department really changed against the row read
            ' as previous. Otherwise the stored "from" is carried over, so repeated edits keep the
            ' original origin.
            If Trim(tempBshR.Jinchal) <> Trim(prevBshR.Jinchal) Then
                tempBshR.fromJinchal = prevBshR.Jinchal
            Else
                tempBshR.fromJinchal = prevBshR.fromJinchal
            End If
            If Trim(tempBshR.bsCode) <> Trim(prevBshR.bsCode) Then
                tempBshR.fromBsCode = prevBshR.bsCode
            Else
                tempBshR.fromBsCode = prevBshR.fromBsCode
            End If
            tempBshR.Etc1 = tReason1
            tempBshR.Etc2 = tReason2
            tempBshR.Etc3 = Trim(tDeferBed)

            tSql = ""
            tSql = tSql & vbLf & " UPDATE bsh SET "
            tSql = tSql & vbLf & " bsh_etc3 = '" & tempBshR.Etc3 & "', "
            tSql = tSql & vbLf & " bsh_etc1 = '" & tempBshR.Etc1 & "', "
            tSql = tSql & vbLf & " bsh_etc2 = '" & MySqlHelper.EscapeString(tempBshR.Etc2) & "', "
            tSql = tSql & vbLf & " bsh_ymd = '" & tempBshR.Ymd & "', "
            tSql = tSql & vbLf & " bsh_bscode = '" & tempBshR.bsCode & "', "
            tSql = tSql & vbLf & " bsh_jinchal = '" & tempBshR.Jinchal & "', "
            tSql = tSql & vbLf & " bsh_time = '" & tempBshR.Time & "', "
            tSql = tSql & vbLf & " bsh_sayu = '" & SqlText(tempBshR.Sayu) & "', "
            tSql = tSql & vbLf & " bsh_gubun = '" & tempBshR.Gubun & "', "
            ' The from-columns are written only when they changed, so an unchanged department or
            ' bed keeps its stored from-value.
            If Trim(tempBshR.Jinchal) <> Trim(prevBshR.Jinchal) Then
                tSql = tSql & vbLf & " bsh_fromjinchal = '" & tempBshR.fromJinchal & "', "
            End If
            If Trim(tempBshR.bsCode) <> Trim(prevBshR.bsCode) Then
                tSql = tSql & vbLf & " bsh_frombscode = '" & tempBshR.fromBsCode & "', "
            End If
            tSql = tSql & vbLf & " bsh_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            tSql = tSql & vbLf & " bsh_upuser = '" & mUsrR.ID & "' "
            tSql = tSql & vbLf & " WHERE bsh_auto = " & tempBshR.Auto & " "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        End If

        '** BSH_LOG 테이블 Insert
        modExchange.bshLogTableInsert(tempBshR, "진료실병실변환", mUsrR.ID)

        ' This copies the newest bsh row of the stay into the it row and writes an it log entry,
        ' whichever branch ran above.
        Call ItSave(tChart, tIbymd, tSaup, tKwamok)

        '** 옮겨놓은 경과기록 인계
        If chk_Exchange.Checked Then
            ' Progress records move only when requested, and only if the department or the bed
            ' code actually differs from the previous row. Both ends of the period are formatted
            ' as yyyyMMdd.
            tStart = Format(dtpSymd.Value, "yyyyMMdd")
            tEnd = Format(dtpEymd.Value, "yyyyMMdd")
            If Not (Trim(prevBshR.Jinchal) = Trim(tempBshR.Jinchal) And Trim(prevBshR.bsCode) = Trim(tempBshR.bsCode)) Then
                dataExchange(tStart, tEnd, prevBshR.Jinchal, tempBshR.Jinchal, prevBshR.bsCode, tempBshR.bsCode, chkPRNExchange.Checked)
            End If
        End If

        ' This runs only when Setup247 is "S" and the application date is before the fixed cutoff
        ' in the condition. Ward is characters 1–3 and room is characters 4–7 of the bed code
        ' built above.
        If UCase(WSREC.Setup247) = "S" And Trim(tempBshR.Ymd) < "20191101" Then
            tSql = ""
            tSql = tSql & vbLf & "UPDATE ldrg.silver_patient_info SET "
            tSql = tSql & vbLf & "        ward = '" & Mid(tempBshR.bsCode, 1, 3) & "'"
            tSql = tSql & vbLf & "      , room = '" & Mid(tempBshR.bsCode, 4, 4) & "' "
            tSql = tSql & vbLf & " WHERE chartno = '" & MySqlHelper.EscapeString(itR.Chart) & "' AND indat = '" & itR.Fymd & "'   "
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        End If
        Call Msg("변경되었습니다.!!!", MessageBoxButtons.OK)
        ' True is returned only after every write above has been issued.
        mSave = True

    End Function

    ''' <summary>
    ''' Deletes the bsh row matching chart, admission date, application date and time, then
    ''' recomputes the it row. The only row on the admission date itself cannot be deleted.
    ''' </summary>
    Public Sub mDelete()

        Dim tSql As String = ""
        Dim tBuseo As String = ""
        Dim tSaup As String = ""

        Dim tYmd As String = Format(dtpYmd.Value, "yyyyMMdd")
        Dim tChart As String = txtChart.Text
        Dim tIbymd As String = Format(dtpIbymd.Value, "yyyyMMdd")
        Dim tTime As String = Format(dtpTime.Value, "HHmm")

        If Not IsDate(Dtrim(tYmd)) Then
            Call Msg("적용일자를 확인하세요.!!!", MessageBoxButtons.OK)
            dtpYmd.Focus()
            Exit Sub
        End If

        If Msg("해당 적용일자를 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        ' cnt counts the rows on this application date before deleting. The checks below depend on
        ' it.
        Dim cnt = BshData.GetList("1", $"AND bsh_chart = '{MySqlHelper.EscapeString(tChart)}' AND bsh_ibymd = '{tIbymd}' AND bsh_ymd = '{tYmd}'").Count

        ' When the admission-day row is the only one on that date, removing it would leave the
        ' stay without a starting bed or department, so deletion stops.
        If cnt = 1 AndAlso Trim(tYmd) = Trim(tIbymd) Then
            Msg("입원일자의 병실이나 진료실은 삭제할 수 없습니다.!!", MessageBoxButtons.OK)
            Exit Sub
        End If

        tSql = ""
        tSql = tSql & vbLf & "DELETE FROM bsh "
        tSql = tSql & vbLf & "WHERE bsh_chart = '" & MySqlHelper.EscapeString(tChart) & "' "
        tSql = tSql & vbLf & "  AND bsh_ibymd = '" & tIbymd & "' "
        tSql = tSql & vbLf & "  AND bsh_ymd = '" & tYmd & "' "
        ' The time is part of the key, so when several rows share a date, only the one with the
        ' chosen time is removed.
        tSql = tSql & $" AND bsh_time = '{tTime}'"
        My_EXECUTE(myCon, tSql, WSREC.DBDir)

        If (Not BaseListR.EMR인증.사용) AndAlso Trim(tYmd) = Trim(tIbymd) AndAlso cnt = 1 Then
            tSql = ""
            tSql = tSql & vbLf & "UPDATE it SET "
            tSql = tSql & vbLf & "       it_bscode = ''"
            tSql = tSql & vbLf & "     , it_jinchal = ''"
            tSql = tSql & vbLf & "WHERE it_chart = '" & MySqlHelper.EscapeString(tChart) & "'"
            tSql = tSql & vbLf & "  AND it_ibymd = '" & tIbymd & "'"
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        ElseIf BaseListR.EMR인증.사용 AndAlso cnt = 1 Then
            tSql = ""
            tSql = tSql & vbLf & "UPDATE it SET "
            tSql = tSql & vbLf & "       it_bscode = ''"
            tSql = tSql & vbLf & "     , it_jinchal = ''"
            tSql = tSql & vbLf & "WHERE it_chart = '" & MySqlHelper.EscapeString(tChart) & "'"
            tSql = tSql & vbLf & "  AND it_ibymd = '" & tIbymd & "'"
            My_EXECUTE(myCon, tSql, WSREC.DBDir)
        End If
        ' ItSave rereads the remaining bsh rows. If none remain, it writes blank values to it.
        Call ItSave(tChart, tIbymd, tSaup, tBuseo)

    End Sub

    ''' <summary>
    ''' Sets defaults for a new entry: every date is today, except the transfer period's end, which
    ''' is one month later. It also fills the department and business combos.
    ''' </summary>
    Public Sub Environment_Setting()

        dtpYmd.Value = Now
        dtpTime.Value = Now
        dtpSymd.Value = Now
        dtpEymd.Value = Now.AddMonths(1)
        modExchange.MCombox_Doctor(cmbOJinchal)
        modExchange.MCombox_Doctor(cmbJinchal, True)

        modExchange.MCombox_Saup(com_saup, lab_saup)

    End Sub

    ''' <summary>
    ''' Returns False and leaves tbshR untouched when nothing matches. Otherwise it returns the row
    ''' with the latest bsh_ymd. With prevData True, an admission-day date matches exactly; any
    ''' other date takes the newest row on or before it. Without prevData, only that exact date
    ''' matches. The query sets no order among rows sharing a date.
    ''' </summary>
    Private Function bshReadFromIt(ByRef tbshR As modExchange.bshRecord, ByVal itR As modExchange.itRecord, ByVal Ymd As String, Optional ByVal prevData As Boolean = False) As Boolean
        Dim sbRs As DataTable = New DataTable
        Dim tSql As String = ""

        tSql = tSql & vbLf & "SELECT * FROM bsh "
        tSql = tSql & vbLf & "WHERE bsh_chart = '" & MySqlHelper.EscapeString(itR.Chart) & "' "
        tSql = tSql & vbLf & "  AND bsh_ibymd = '" & itR.AdmissionDate & "' "
        If prevData = True Then
            If Trim(itR.AdmissionDate) = Trim(Ymd) Then
                tSql = tSql & vbLf & "  AND bsh_ymd = '" & Ymd & "' "
            Else
                tSql = tSql & vbLf & "  AND bsh_ymd <= '" & Ymd & "' "
            End If
        Else
            tSql = tSql & vbLf & "  AND bsh_ymd = '" & Ymd & "' "
        End If
        tSql = tSql & vbLf & "ORDER BY bsh_ymd DESC "

        sbRs = My_SELECT(myCon, tSql, WSREC.DBDir)

        If sbRs.Rows.Count = 0 Then
            sbRs = Nothing
            Return False
        End If

        Dim fr = sbRs.Rows(0)

        tbshR = modExchange.bshReadFromRs(fr)

        sbRs = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Looks for other charts whose stay is open on Ymd and whose newest bsh row on or before Ymd
    ''' holds this bed code. For example, a stay discharged exactly on Ymd fails "it_teymd &gt;
    ''' Ymd", so its bed counts as free that day.
    ''' </summary>
    Private Function bsCodeExistSeek(ByVal bsCode As String, ByVal Ymd As String) As Boolean
        Dim sbRs As DataTable = New DataTable
        Dim tSql As String = ""
        Dim tChart As String = Trim(txtChart.Text)

        If Trim(bsCode) = "" Then Return True

        tSql = " SELECT it_chart, bsh_bscode FROM it, bsh "
        tSql = tSql & vbLf & " WHERE it_auto = bsh_itauto "
        tSql = tSql & vbLf & " AND it_ibymd <= '" & Ymd & "' "
        tSql = tSql & vbLf & " AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd > '" & Ymd & "' ) ) "
        tSql = tSql & vbLf & " AND bsh_ymd = ( SELECT bsh_ymd FROM bsh WHERE bsh_itauto = it_auto AND bsh_ymd <= '" & Ymd & "' ORDER BY bsh_ymd DESC LIMIT 1 )"
        tSql = tSql & vbLf & " AND bsh_bscode = '" & bsCode & "' "
        tSql = tSql & vbLf & " AND it_chart <> '" & MySqlHelper.EscapeString(tChart) & "' "
        sbRs = My_SELECT(myCon, tSql, WSREC.DBDir)

        If sbRs.Rows.Count < 1 Then
            Return True
        End If
        Msg("이미 등록된 병상입니다. 다른 병상을 선택해주세요.!!!", MessageBoxButtons.OK)
        Return False

    End Function

    ''' <summary>
    ''' Takes the newest bsh row of the stay and writes its bed code and department into it, then
    ''' logs the it record. With no rows, both become blank. The two optional arguments are always
    ''' replaced by the values read here.
    ''' </summary>
    Private Sub ItSave(ByVal Chart As String, ByVal Ibymd As String, Optional ByVal tJinchal As String = "", Optional ByVal tbsCode As String = "")
        Dim sbRs As DataTable = New DataTable
        Dim tSql As String = ""

        Dim tmpJinchal As String = ""
        Dim tmpbsCode As String = ""

        Dim itR As New modExchange.itRecord

        If Not modExchange.itReadFromChart(itR, Chart, Ibymd) Then Exit Sub

        tSql = ""
        tSql = tSql & vbLf & "SELECT bsh_bscode, bsh_jinchal"
        tSql = tSql & vbLf & "FROM bsh "
        tSql = tSql & vbLf & "WHERE bsh_chart = '" & MySqlHelper.EscapeString(Chart) & "' "
        tSql = tSql & vbLf & "  AND bsh_ibymd = '" & Ibymd & "' "
        tSql = tSql & vbLf & "ORDER BY bsh_ymd DESC "
        sbRs = My_SELECT(myCon, tSql, WSREC.DBDir)

        If sbRs.Rows.Count > 0 Then
            tmpJinchal = Trim(sbRs.Rows(0)("bsh_jinchal") & "")
            tmpbsCode = Trim(sbRs.Rows(0)("bsh_bscode") & "")

        End If
        sbRs = Nothing

        tJinchal = tmpJinchal
        tbsCode = tmpbsCode

        itR.Jinchal = tJinchal
        itR.bsCode = tbsCode

        tSql = ""
        tSql = tSql & vbLf & "UPDATE it SET "
        tSql = tSql & vbLf & "       it_bscode = '" & tmpbsCode & "'"
        tSql = tSql & vbLf & "     , it_jinchal = '" & tmpJinchal & "' "
        tSql = tSql & vbLf & "WHERE it_chart =  '" & MySqlHelper.EscapeString(Chart) & "' "
        tSql = tSql & vbLf & "  AND it_ibymd = '" & Ibymd & "' "
        My_EXECUTE(myCon, tSql, WSREC.DBDir)

        modExchange.itLogTableInsert(itR, mUsrR)

    End Sub

    ''' <summary>
    ''' Matches a doctor row valid on Ymd: one with no stop date that started on or before Ymd, or
    ''' one whose start and stop dates enclose Ymd. It returns True when any row matches. Rows are
    ''' ordered by start date, newest first, and only the first is read.
    ''' </summary>
    Private Function JinchalCheck(ByVal Jinchal As String, ByVal Ymd As String, ByVal Saup As String, Optional ByVal Kwamok As String = "", Optional ByVal Hanbang As String = "") As Boolean
        Dim sbRs As DataTable = New DataTable
        Dim tSql As String = ""

        tSql = ""
        tSql = tSql & vbLf & "SELECT doctor_saup, doctor_kwamok FROM doctor "
        tSql = tSql & vbLf & "WHERE doctor_code = '" & Jinchal & "' "
        tSql = tSql & vbLf & "  AND (( doctor_jungji = '' AND doctor_ymd <= '" & Ymd & "' ) "
        tSql = tSql & vbLf & "    OR ( doctor_jungji <> '' AND doctor_ymd <= '" & Ymd & "' AND doctor_jungji >= '" & Ymd & "' )) "
        tSql = tSql & vbLf & "ORDER BY doctor_ymd DESC "
        sbRs = My_SELECT(myCon, tSql, WSREC.DBDir)

        If sbRs.Rows.Count = 0 Then
            sbRs = Nothing
            Return False
        Else
            Saup = Trim(sbRs.Rows(0)("doctor_saup") & "")
            Kwamok = Trim(sbRs.Rows(0)("doctor_kwamok") & "")
            Hanbang = 0
            ' The comparison is on text. For example, "85" is at least "80" and sets Hanbang to 1,
            ' while "79" leaves it at 0.
            If Trim(Kwamok) >= "80" Then
                Hanbang = 1
            End If
        End If

        sbRs = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Returns True when at least one bs row for this ward and room has a period that includes Ymd,
    ''' counting both ends. The bed column is not examined.
    ''' </summary>
    Private Function byungsilSeek(ByVal Dong As String, ByVal Sil As String, ByVal Ymd As String) As Boolean
        Dim sbRs As DataTable = New DataTable
        Dim tSql As String = ""

        tSql = ""
        tSql = tSql & vbLf & "SELECT bs_bed"
        tSql = tSql & vbLf & "FROM bs "
        tSql = tSql & vbLf & "WHERE bs_dong= '" & Dong & "' "
        tSql = tSql & vbLf & "  AND bs_sil = '" & Sil & "' "
        tSql = tSql & vbLf & "  AND bs_symd <= '" & Ymd & "' "
        tSql = tSql & vbLf & "  AND bs_eymd >= '" & Ymd & "' "
        sbRs = My_SELECT(myCon, tSql, WSREC.DBDir)

        If sbRs.Rows.Count = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' 옮겨놓은 경과기록 인계 of this form's stay (modExchange.dataExchange).
    ''' </summary>
    Private Sub dataExchange(ByVal Symd As String, ByVal Eymd As String, ByVal fromJinchal As String, ByVal toJinchal As String, ByVal fromBsCode As String, ByVal toBsCode As String, ByVal PRN As Boolean)
        ' The chart and admission date come from the form's own Chart and Ibymd members. The
        ' period, the from/to values and the PRN flag are passed through unchanged.
        modExchange.dataExchange(Chart, Ibymd, Symd, Eymd, fromJinchal, toJinchal, fromBsCode, toBsCode, PRN)
    End Sub

End Class
