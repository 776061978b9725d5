Imports VB = Microsoft.VisualBasic
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon

Partial Public Class frmTransfer
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "진료기록 저장"
    '21.05.25 BT_1904 사인을 해야 저장할 수 있도록 하기.
    Private Function transferSave() As Boolean
        ' Validates the form against CurrentBshRecord, then writes bsh. When the record's Auto is
        ' 0 it inserts a new row; otherwise it updates the row with one of three column sets,
        ' chosen by UserRecord.Part and TRANSFERINDEX. After either path it resyncs it_jinchal and
        ' writes a log row, and a new insert may also run dataExchange. It returns True only at
        ' the end; every failed check shows a message and leaves through Exit Function, so the
        ' result is the default False.
        Dim itR As New itRecord

        Dim wR As New bshRecord
        Dim SQL As String

        ' Both dates are formatted as yyyyMMdd so that plain string comparison orders them by
        ' date, e.g. "20240131" < "20240201".
        Dim sSymd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim sEymd As String = Format(dtpEymd.Value, "yyyyMMdd")
        ' This guard applies only when WSREC.PassYn is set and no PJinchal was passed in. In that
        ' case only users whose Part is "9" get past it.
        If WSREC.PassYn And Trim(PJinchal) = "" And Trim(UserRecord.Part) <> "9" Then
            Msg("사용자가 진료실인 경우와 관리자인경우만 저장할 수 있습니다.!!")
            Exit Function
        End If

        If Trim(CurrentBshRecord.Chart) = "" Then
            Msg("전과 할 환자를 선택하세요.!!")
            Exit Function
        End If

        ' The range matters only when chkExchange is checked, because only then are sSymd and
        ' sEymd used, by dataExchange at the end.
        If chkExchange.Checked Then
            If sSymd > sEymd Then
                Msg("변환시작일자가 변환종료일자보다 큽니다.!!")
                Exit Function
            End If
        End If

        ' itR only proves that an admission row exists for this chart and admission date; none of
        ' its fields are read afterwards.
        If itReadFromChart(itR, CurrentBshRecord.Chart, CurrentBshRecord.AdmissionDate) = False Then
            Msg("입퇴원이 없습니다.!!")
            Exit Function
        End If

        wR = CurrentBshRecord

        ' The target is the first two characters of the combo text, e.g. "03 ..." gives "03". A
        ' non-numeric prefix is rejected.
        wR.Jinchal = VB.Left(cmbTo.Text, 2)
        If IsNumeric(wR.Jinchal) = False Then
            Msg("진료실 선택이 잘 못되었습니다.!!")
            cmbTo.Focus()
            Exit Function
        End If
        If Trim(wR.Jinchal) = Trim(CurrentBshRecord.fromJinchal) Then
            Msg("이전진료실과 Trasfer 진료실이 같습니다.!!")
            cmbTo.Focus()
            Exit Function
        End If

        ' The start date must lie between admission and discharge. An empty Teymd means no
        ' discharge yet, so only the lower bound is checked.
        wR.Ymd = Format(dtpDate.Value, "yyyyMMdd")
        If Trim(wR.Ymd) < Trim(wR.AdmissionDate) Then
            Msg("시작일자가 입원일자보다 작습니다.!!")
            dtpDate.Focus()
            Exit Function
        End If

        If Trim(wR.Teymd) <> "" And Trim(wR.Ymd) > Trim(wR.Teymd) Then
            Msg("시작일자가 퇴원일자보다 큽니다.!!")
            dtpDate.Focus()
            Exit Function
        End If

        ' A date different from the stored one resets Auto to 0, which sends the save down the
        ' insert path and leaves the old row in place.
        If Trim(CurrentBshRecord.Ymd) <> Trim(wR.Ymd) Then wR.Auto = 0

        ' EMRSIGN 1 asks for a signature through EMRSignRequest, and EMRSIGN 2 requires
        ' EMRSignAuto to be nonzero already. Any other value skips signing. Val of an empty string
        ' is 0, so case 2 then refuses.
        Select Case EMRSIGN
            Case 1
                If EMRSignRequest("Transfer", wR.Ymd, UserRecord) = False Then
                    Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                    Exit Function
                End If
            Case 2
                If Val(EMRSignAuto) = 0 Then
                    Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                    Exit Function
                End If
        End Select

        wR.Gubun = "2"
        ' In the update branches Status is not reset here. The reply-mode update keeps the Status
        ' read with the record unless a reply is present.
        If wR.Auto = 0 Then wR.Status = "0"

        Text_Return(txtRequest)
        Text_Return(txtReply)

        ' Both texts lose trailing spaces before GetStr. The insert branch and the later checks
        ' read these request and reply values.
        wR.Request = GetStr(RTrim(txtRequest.Text), 0)
        wR.Reply = GetStr(RTrim(txtReply.Text), 0)

        Dim IsInsert As Boolean = False

        ' Insert path. Time is stamped now as HHmm. Status is "0" without a request and "1" with
        ' one. For Part "9" users a non-empty reply raises it to "2" and also sets repSign to the
        ' signature.
        If wR.Auto = 0 Then
            IsInsert = True
            wR.Time = Format(Now, "HHmm")

            wR.Status = "0"
            If Trim(wR.Request) <> "" Then
                wR.Status = "1"
            End If
            wR.reqSign = EMRSignAuto
            '요청한 진료실=>Transfer전환
            wR.repSign = "0"
            If Trim(UserRecord.Part) = "9" Then
                If Trim(wR.Reply) <> "" Then
                    wR.Status = "2"
                    wR.repSign = EMRSignAuto
                End If
            End If

            ' The insert call's result is not used, so the new key is read back by itAuto, chart,
            ' admission date and date. AddOrderSave then receives a record that carries the real
            ' Auto.
            bshTableInsert(wR)

            wR.Auto = bshAutoSeek(wR.itAuto, wR.Chart, wR.AdmissionDate, wR.Ymd, "0")
            AddOrderSave(wR, "30", True)
        Else
            ' For Part "9" users the update rewrites both the request and the reply sides, and
            ' records the current user as both requester and replier.
            If Trim(UserRecord.Part) = "9" Then
                wR.Status = "1"
                wR.reqSign = EMRSignAuto
                '요청한 진료실=>Transfer전환
                wR.repSign = "0"
                If Trim(wR.Reply) <> "" Then
                    wR.Status = "2"
                    wR.repSign = EMRSignAuto
                End If

                ' Only the insert path restamps Time, so this keeps the time stored with the
                ' selected record. Free-text values go through SqlText before concatenation.
                SQL = " UPDATE bsh SET "
                SQL = SQL & " bsh_ymd = '" & wR.Ymd & "', "
                SQL = SQL & " bsh_bscode = '" & wR.bsCode & "', "
                SQL = SQL & " bsh_jinchal = '" & wR.Jinchal & "', "
                SQL = SQL & " bsh_time = '" & wR.Time & "', "
                SQL = SQL & " bsh_sayu = '" & SqlText(wR.Sayu) & "', "
                SQL = SQL & " bsh_status = '" & wR.Status & "', "
                SQL = SQL & " bsh_request = '" & SqlText(wR.Request) & "', "
                SQL = SQL & " bsh_reply = '" & SqlText(wR.Reply) & "', "
                SQL = SQL & " bsh_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                SQL = SQL & " bsh_upuser = '" & UserRecord.ID & "', "
                SQL = SQL & " bsh_upsign = '" & EMRSignAuto & "', "
                SQL = SQL & " bsh_reqdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                SQL = SQL & " bsh_requser = '" & UserRecord.ID & "', "
                SQL = SQL & " bsh_reqsign = '" & wR.reqSign & "', "
                SQL = SQL & " bsh_repuser = '" & UserRecord.ID & "', "
                SQL = SQL & " bsh_repsign = '" & wR.repSign & "' "
                SQL = SQL & " WHERE bsh_auto = " & wR.Auto & " "

                My_EXECUTE(myCon, SQL, WSREC.DBDir)
            Else
                ' Reply mode writes only status, reply and the update and reply audit columns.
                ' Request-side columns, date and target stay as stored.
                If TRANSFERINDEX Then
                    wR.reqSign = "0"
                    wR.repSign = "0"
                    If Trim(wR.Reply) <> "" Then
                        wR.Status = "2"
                        wR.repSign = EMRSignAuto
                    End If

                    SQL = " UPDATE bsh SET "
                    SQL = SQL & " bsh_status = '" & wR.Status & "', "
                    SQL = SQL & " bsh_reply = '" & SqlText(wR.Reply) & "', "
                    SQL = SQL & " bsh_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    SQL = SQL & " bsh_upuser = '" & UserRecord.ID & "', "
                    SQL = SQL & " bsh_upsign = '" & EMRSignAuto & "', "
                    SQL = SQL & " bsh_repdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    SQL = SQL & " bsh_repuser = '" & UserRecord.ID & "', "
                    SQL = SQL & " bsh_repsign = '" & wR.repSign & "' "
                    SQL = SQL & " WHERE bsh_auto = " & wR.Auto & " "

                    My_EXECUTE(myCon, SQL, WSREC.DBDir)
                Else
                    ' Request mode rewrites date, room code, target, reason, request and the
                    ' request audit columns. Reply columns stay as stored.
                    wR.Status = "0"
                    If Trim(wR.Request) <> "" Then
                        wR.Status = "1"
                    End If
                    wR.reqSign = EMRSignAuto
                    '요청한 진료실=>Transfer전환
                    wR.repSign = "0"


                    SQL = " UPDATE bsh SET "
                    SQL = SQL & " bsh_ymd = '" & wR.Ymd & "', "
                    SQL = SQL & " bsh_bscode = '" & wR.bsCode & "', "
                    SQL = SQL & " bsh_jinchal = '" & wR.Jinchal & "', "
                    SQL = SQL & " bsh_time = '" & wR.Time & "', "
                    SQL = SQL & " bsh_sayu = '" & SqlText(wR.Sayu) & "', "
                    SQL = SQL & " bsh_status = '" & wR.Status & "', "
                    SQL = SQL & " bsh_request = '" & SqlText(wR.Request) & "', "
                    SQL = SQL & " bsh_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    SQL = SQL & " bsh_upuser = '" & UserRecord.ID & "', "
                    SQL = SQL & " bsh_upsign = '" & EMRSignAuto & "', "
                    SQL = SQL & " bsh_reqdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    SQL = SQL & " bsh_requser = '" & UserRecord.ID & "', "
                    SQL = SQL & " bsh_reqsign = '" & wR.reqSign & "' "
                    SQL = SQL & " WHERE bsh_auto = " & wR.Auto & " "

                    My_EXECUTE(myCon, SQL, WSREC.DBDir)
                End If
            End If
        End If

        ' Runs after every branch, so it_jinchal follows the latest bsh row of the admission.
        ItJinchalUpdate(wR.itAuto)

        ' The log row is written from the final wR, which after an insert includes the key read
        ' back above.
        bshLogTableInsert(wR, "Transfer Note", UserRecord.ID)

        ' Replacing the current record makes a following print or delete target the row just
        ' saved.
        CurrentBshRecord = wR

        ' dataExchange runs only for rows newly inserted in request mode with the box checked. It
        ' uses the range validated above, and the PRN box is passed as its flag.
        If Not TRANSFERINDEX And IsInsert And chkExchange.Checked Then
            dataExchange(CurrentBshRecord, sSymd, sEymd, chkPRNExchange.Checked)
        End If

        Return True
    End Function

#End Region
    ''' <summary>
    ''' Compares it_jinchal of the admission with bsh_jinchal from the row that has the latest
    ''' bsh_ymd for that admission. When they differ it copies the bsh value into it and logs
    ''' through ItData.LogSave. Save and delete both call it after changing bsh.
    ''' </summary>
    Private Sub ItJinchalUpdate(itAuto As Long)

        Dim itInfo = ItData.GetModel("it_jinchal", $"AND it_auto = {itAuto}")
        Dim bshInfo = BshData.GetModel("bsh_jinchal", $"AND bsh_itauto = {itAuto} ORDER BY bsh_ymd DESC")

        If itInfo.jinchal = bshInfo.jinchal Then
            Return
        End If

        Dim sql As String = $"
UPDATE it SET
  it_jinchal = '{bshInfo.jinchal}'
WHERE it_auto = {itAuto}"
        My_EXECUTE(myCon, sql, WSREC.DBDir)

        ItData.LogSave(itAuto, UserRecord.ID)
    End Sub

#Region "진료실이 사용중인지 확인"
    ''' <summary>
    ''' Looks up doctor rows for the code that are active on Ymd: no doctor_jungji and doctor_ymd on
    ''' or before Ymd, or a doctor_jungji on or after Ymd. The newest doctor_ymd wins. With no row
    ''' it returns False and leaves the ByRef outputs untouched.
    ''' </summary>
    Public Function JinchalCheck(ByVal Jinchal As String, ByVal Ymd As String, ByRef Saup As String, Optional ByRef Kwamok As String = "", Optional ByRef Hanbang As String = "") As Boolean
        Dim SQL As String
        Dim Dt As DataTable

        SQL = " SELECT doctor_saup, doctor_kwamok FROM doctor "
        SQL = SQL & " WHERE doctor_code = '" & Jinchal & "' "
        SQL = SQL & " AND (( doctor_jungji = '' AND doctor_ymd <= '" & Ymd & "' ) "
        SQL = SQL & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & Ymd & "' AND doctor_jungji >= '" & Ymd & "' )) "
        SQL = SQL & " ORDER BY doctor_ymd DESC "

        Dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then Return False

        Saup = Trim(Dt.Rows(0).Item("doctor_saup") & "")

        Kwamok = Trim(Dt.Rows(0).Item("doctor_kwamok") & "")
        Hanbang = "0"
        ' This is a string comparison, so "82" gives "1" and "12" gives "0". A one-character "9"
        ' also gives "1", because "9" sorts after "80".
        If Trim(Kwamok) >= "80" Then Hanbang = "1"

        Dt = Nothing
        Return True
    End Function
#End Region
#Region "저장"
    ''' <summary>
    ''' The form is cleared and the list reloaded only after a successful save, so a failed save
    ''' keeps the user's input.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If transferSave() = True Then
            transferClear(False)
            listLoad()
        End If
    End Sub
#End Region
#Region "전과(Transfer) 삭제"
    ''' <summary>
    ''' Uses the same guards as save, and also requires a stored row (Auto nonzero) and a Yes
    ''' answer. The date checked is dtpDate's, not the record's.
    ''' </summary>
    Private Sub transferDelete()
        Dim SQL As String

        Dim Ymd As String

        Ymd = Format(dtpDate.Value, "yyyyMMdd")

        If WSREC.PassYn And Trim(PJinchal) = "" And Trim(UserRecord.Part) <> "9" Then
            Msg("사용자가 진료실인 경우와 관리자인경우만 삭제할 수 있습니다.!!")
            Exit Sub
        End If

        If Trim(CurrentBshRecord.Chart) = "" Then
            Msg("삭제할 환자를 선택하세요.!!")
            Exit Sub
        End If

        If CurrentBshRecord.Auto = 0 Then
            Msg("삭제할 환자를 선택하세요.!!")
            Exit Sub
        End If

        If Msg("전과(Transfer) 기록을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub

        Dim data = BshData.GetList("1", $"AND bsh_chart = '{CurrentBshRecord.Chart}' AND bsh_ibymd = '{CurrentBshRecord.AdmissionDate}' AND bsh_ymd = '{Ymd}'")
        ' Refuses when the picked date is the admission date and it has exactly one bsh row for
        ' this chart and admission.
        If data.Count = 1 AndAlso Trim(Ymd) = Trim(CurrentBshRecord.AdmissionDate) Then
            pelnodexModCommon.modCommon.Msg("입원일자의 병실이나 진료실은 삭제할 수 없습니다.!!")

            Exit Sub
        End If

        '21.05.25 BT_1904 사인을 해야 저장할 수 있도록 하기.
        Select Case EMRSIGN
            Case 1
                If EMRSignRequest("Transfer", CurrentBshRecord.Ymd, UserRecord) = False Then
                    Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                    Exit Sub
                End If
            Case 2
                If Val(EMRSignAuto) = 0 Then
                    Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                    Exit Sub
                End If
        End Select

        ' Deletion is first stamped on the bshlog rows with this key, recording the dc flag, time,
        ' user, signature and COMNAME.
        SQL = " UPDATE bshlog SET "
        SQL = SQL & " bsh_etc5 = '" & COMNAME & "', "
        SQL = SQL & " bsh_dc = '1', "
        SQL = SQL & " bsh_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
        SQL = SQL & " bsh_dcuser = '" & UserRecord.ID & "', "
        SQL = SQL & " bsh_dcsign = '" & EMRSignAuto & "' "
        SQL = SQL & " WHERE bsh_auto = " & CurrentBshRecord.Auto & " "

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        Dim wR As bshRecord = CurrentBshRecord
        ' The record is reread by Auto for AddOrderSave before the DELETE, since the row cannot be
        ' read afterwards.
        bshReadFromAuto(wR, wR.Auto)
        AddOrderSave(wR, "31", False)

        SQL = " DELETE FROM bsh "
        SQL = SQL & " WHERE bsh_auto = " & CurrentBshRecord.Auto & " "

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' After removal, it_jinchal falls back to the latest bsh row that remains.
        ItJinchalUpdate(CurrentBshRecord.itAuto)

        transferClear(False)

    End Sub

#End Region
    ''' <summary>
    ''' The list is reloaded even when the delete was cancelled or refused.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        transferDelete()
        listLoad()
    End Sub
#Region "출력"

    ''' <summary>
    ''' With no patient selected it prints a blank form after confirmation. With a patient, Yes
    ''' saves first and stops if the save fails, while No prints the stored row unsaved. Printing
    ''' uses CurrentBshRecord.Auto, which after a save is the saved row.
    ''' </summary>
    Private Sub transferPrint()
        If Trim(CurrentBshRecord.Chart) = "" Then
            If Msg("폼지를 출력하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                Exit Sub
            End If
        Else
            If Msg("저장후 출력하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then
                If transferSave() = False Then Exit Sub
            End If
        End If

        Dim prt As New PrintTransfer
        prt.Print(CLng(CurrentBshRecord.Auto))
        transferClear(False)
    End Sub
#End Region

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        transferPrint()
        listLoad()
    End Sub

    Private Sub sprList0_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprList0.ActiveSheetChanged
        ' Ignored until Load has run. chkAllList is shown only on the first sheet.
        If FormLoadChk = False Then Exit Sub

        chkAllList.Visible = sprList0.ActiveSheetIndex = 0
        listLoad()
    End Sub

    ''' <summary>
    ''' Resets the exchange range: the start becomes the picked date and the end comes from
    ''' endDateSeek. For example, Format(Val("20240315"), "0000-00-00") gives "2024-03-15", which
    ''' CDate then parses.
    ''' </summary>
    Private Sub dtpDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpDate.ValueChanged
        If FormLoadChk = False Or Trim(CurrentBshRecord.Chart) = "" Then Exit Sub
        Dim sYmd As String = Format(dtpDate.Value, "yyyyMMdd")
        Dim sEymd As String = endDateSeek(CurrentBshRecord.Chart, CurrentBshRecord.AdmissionDate, CurrentBshRecord.Teymd, sYmd)
        dtpSymd.Value = CDate(Format(Val(sYmd), "0000-00-00"))
        dtpEymd.Value = CDate(Format(Val(sEymd), "0000-00-00"))
    End Sub
#Region "공용 주소,코드 검색"
    Private Sub btnInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInput0.Click, btnInput1.Click
        Dim mText As String
        Dim sHandle As Integer

        ' The reply button sends handle 10 with the reply text, and the other button sends 9 with
        ' the request text. The reflected call's return value is unused, so neither box changes
        ' here.
        If sender.Name = btnInput1.Name Then
            mText = RTrim(txtReply.Text)
            sHandle = 10
        Else
            sHandle = 9
            mText = RTrim(txtRequest.Text)
        End If

        DllReflection("pelnodexKiCho.dll", "clsKicho").soApp(WSREC, myCon, mText, sHandle)
    End Sub
#End Region
#Region "단어검색"
    Private Sub btnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeek0.Click, btnSeek1.Click
        Dim SoGubun As String
        Dim sModel As pelnodexModCommon.SoModel

        ' btnSeek0 searches with "10" and fills the request box; the other button uses "11" and
        ' fills the reply box.
        SoGubun = IIf(sender.Name = btnSeek0.Name, "10", "11")

        sModel = DllReflection("pelnodexSeek.dll", "clsSeek").SoSearch2(SoGubun)

        ' A chosen text replaces a blank box or is appended on a new line. A disabled box is left
        ' unchanged.
        If Not sModel.myung = "" Then
            If sender.Name = btnSeek0.Name Then
                If txtRequest.Enabled = True Then
                    If Trim(txtRequest.Text) = "" Then
                        txtRequest.Text = RTrim(sModel.myung)
                    Else
                        txtRequest.Text = txtRequest.Text & vbCrLf & RTrim(sModel.myung)
                    End If
                End If
            Else
                If txtReply.Enabled = True Then
                    If Trim(txtReply.Text) = "" Then
                        txtReply.Text = RTrim(sModel.myung)
                    Else
                        txtReply.Text = txtReply.Text & vbCrLf & RTrim(sModel.myung)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "단골번호 찾기"
    ''' <summary>
    ''' Uses the same fill rule as the search buttons, taking so_myung from the first row for the
    ''' kind and trimmed code. When no row matches, the boxes stay as they are.
    ''' </summary>
    Private Sub SoSeek(ByVal SoGubun As String, ByVal Code As String, ByVal isRequest As Boolean)
        Dim SQL As String
        Dim Dt As DataTable

        SQL = " SELECT so_myung FROM so "
        SQL = SQL & " WHERE so_gubun = '" & SoGubun & "' "
        SQL = SQL & " AND so_code = '" & Trim(Code) & "' "

        Dt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If Dt.Rows.Count > 0 Then
            If isRequest Then
                If Trim(txtRequest.Text) = "" Then
                    txtRequest.Text = RTrim(Dt.Rows(0).Item("so_myung") & "")
                Else
                    txtRequest.Text = txtRequest.Text & vbCrLf & RTrim(Dt.Rows(0).Item("so_myung") & "")
                End If
            Else
                If Trim(txtReply.Text) = "" Then
                    txtReply.Text = RTrim(Dt.Rows(0).Item("so_myung") & "")
                Else
                    txtReply.Text = txtReply.Text & vbCrLf & RTrim(Dt.Rows(0).Item("so_myung") & "")
                End If
            End If
        End If
        Dt.Dispose()
    End Sub

#End Region

End Class
