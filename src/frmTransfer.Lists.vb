' Runs the transfer form's lists and editor. firstSetting sets the date pickers, adds a second
' sheet to sprList0 and loads the list, then, when a chart is given, finds or builds
' CurrentBshRecord and shows it. listLoad queries bsh joined to it, with filters chosen by
' TRANSFERINDEX, the active sheet, chkAll, chkAllList and PJinchal. Clicking a row in either grid
' resets the editor through transferClear and refills it through transferLoad, which calls
' transferDisplay and, unless told not to, HistoryLoad. CurrentBshRecord is the state these steps
' share and reset, and bshTableInsert writes one bsh row from a record.
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread

Partial Public Class frmTransfer
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns False only when a chart is given and neither a bsh row nor an it row is found for
    ''' it. A mismatch of the from-side jinchal clears the record but still returns True.
    ''' </summary>
    Public Function firstSetting(ByVal Chart As String, ByVal Ibymd As String, ByVal Teymd As String, ByVal Ymd As String, ByVal fromJinchal As String, ByVal bsCode As String) As Boolean

        Dim iR As New itRecord

        Dim iYmd As Date

        ' An eight-digit yyyyMMdd string becomes yyyy-MM-dd and passes IsDate. An empty or
        ' malformed value fails and today's date is used instead.
        If IsDate(Format$(Val(Ymd), "0000-00-00")) Then
            iYmd = Format$(Val(Ymd), "0000-00-00")
        Else
            iYmd = Date.Now
        End If

        dtpYmd.Value = iYmd
        dtpDate.Value = iYmd
        dtpSymd.Value = iYmd
        dtpEymd.Value = iYmd

        ' Sheet 1 is a copy of sheet 0, so both have the same named columns. listLoad picks its
        ' status filter by whether sheet 0 or sheet 1 is active.
        Dim tsv = sprList0.Sheets(0).Clone()
        tsv.SheetName = "완료리스트"
        sprList0.Sheets.Add(tsv)

        ' TRANSFERINDEX picks the side of the transfer this form serves. Users whose Part is not
        ' "9" cannot edit the request on one side or the reply on the other.
        If TRANSFERINDEX Then
            sprList0.Sheets(0).SheetName = "요청리스트"
            If Trim(UserRecord.Part) <> "9" Then
                pnlReason.Enabled = False
                txtRequest.Enabled = False
            End If
        Else
            sprList0.Sheets(0).SheetName = "대기리스트"
            If Trim(UserRecord.Part) <> "9" Then
                txtReply.Enabled = False
            End If
            ' chkAllList is only shown on the non-TRANSFERINDEX side, and listLoad ignores it when
            ' TRANSFERINDEX is set.
            If Trim(PJinchal) <> "" Or Trim(UserRecord.Part) = "9" Then
                chkAllList.Visible = True
            End If
        End If

        If Trim(PJinchal) = "" Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
        End If

        ' The list loads before the chart lookup, so it is filled even when this function returns
        ' False.
        listLoad()

        firstSetting = True
        If Trim(Chart) <> "" Then

            ' First looks for an existing bsh row for the chart, admission date and Ymd. Otherwise
            ' it builds a fresh record from the it row, leaving every field not set below at its
            ' Initialize value.
            If Not bshReadFromChart(CurrentBshRecord, Chart, Ibymd, Ymd, "") Then

                If Not itReadFromChart(iR, Chart, Ibymd) Then
                    firstSetting = False
                    Exit Function
                End If

                CurrentBshRecord.Initialize()

                With CurrentBshRecord
                    .itAuto = iR.Auto
                    .Chart = iR.Chart
                    .AdmissionDate = iR.AdmissionDate
                    .Ymd = Ymd
                    .bsCode = bsCode
                    .Jinchal = fromJinchal
                    .fromJinchal = fromJinchal
                    .Teymd = iR.Teymd
                    .Suname = iR.Suname
                    .Jumin = iR.Jumin
                    .Sex = modCommon.sexSeek(.Jumin)
                    ' Takes the first three characters of NaiGaesan's result as the age number.
                    .Nai = Val(Microsoft.VisualBasic.Left(NaiGaesan(.Ymd, .Jumin), 3))
                End With

            End If

            ' History loads before the jinchal check, so the history grid stays filled even if the
            ' record is cleared just below.
            HistoryLoad(CurrentBshRecord.itAuto)

            ' A record with no from-side jinchal falls back to its target jinchal before being
            ' compared with the caller's value.
            If CurrentBshRecord.fromJinchal = "" Then
                CurrentBshRecord.fromJinchal = CurrentBshRecord.Jinchal
            End If

            If Trim(CurrentBshRecord.fromJinchal) <> Trim(fromJinchal) Then
                CurrentBshRecord.Initialize()
                Exit Function
            End If

            transferDisplay(CurrentBshRecord)

        End If

    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal, and
    ''' value &amp; "" turns Nothing into an empty string. For example, a'b\c becomes a''b\\c.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Reloads only the active sheet of sprList0, so the other sheet keeps whatever it last showed.
    ''' </summary>
    Private Sub listLoad()

        Dim dt As DataTable
        Dim sql As String
        Dim nR As bshRecord

        Dim nSheet = sprList0.ActiveSheetIndex
        Dim tYmd = Format$(dtpYmd.Value, "yyyyMMdd")
        Dim nAll As Boolean = chkAll.Checked
        ' The all-list mode is only possible on the non-TRANSFERINDEX side.
        Dim nAllList As Boolean = If(TRANSFERINDEX = True, False, chkAllList.Checked)

        ' Rows are cleared first, so an empty result leaves an empty sheet.
        sprList0.Sheets(nSheet).RowCount = 0

        sql = " SELECT b.*, it_suname, " & Decryptsql("it_jumin", "it_jumin") & ", it_teymd, it_enctype FROM bsh b, it i "
        sql = sql & " WHERE bsh_itauto = it_auto "
        ' On the TRANSFERINDEX side, rows of the chosen date are shown where PJinchal is the
        ' target (bsh_jinchal), unless chkAll is set. Sheet 1 shows status '2' and sheet 0 shows
        ' status '1'.
        If TRANSFERINDEX Then
            sql = sql & " AND bsh_ymd = '" & tYmd & "' "
            If nAll = False And Trim(PJinchal) <> "" Then
                sql = sql & " AND bsh_jinchal = '" & SqlText(PJinchal) & "' "
            End If
            If nSheet = 1 Then
                sql = sql & " AND bsh_status = '2' "
            Else
                sql = sql & " AND bsh_status = '1' "
            End If
        ElseIf nAllList Then
            sql = sql & " AND it_ibymd <= '" & tYmd & "' "
            sql = sql & " AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd >= '" & tYmd & "' ) ) "
            sql = sql & " AND bsh_ymd = ( SELECT bsh_ymd FROM bsh b1 WHERE b1.bsh_itauto = it_auto AND b1.bsh_ymd <= '" & tYmd & "' ORDER BY b1.bsh_ymd DESC LIMIT 1 ) "
            If Trim(PJinchal) <> "" Then
                sql = sql & " AND bsh_jinchal = '" & SqlText(PJinchal) & "' "
            End If
        Else
            sql = sql & " AND bsh_ymd = '" & tYmd & "' "
            If nAll = False And Trim(PJinchal) <> "" Then
                sql = sql & " AND bsh_fromjinchal = '" & SqlText(PJinchal) & "' "
            End If
            If nSheet = 1 Then
                sql = sql & " AND bsh_status IN ( '1', '2' ) "
            Else
                sql = sql & " AND bsh_status = '0' "
            End If
        End If
        ' Rows with bsh_dc '1' are left out in every branch.
        sql = sql & " AND bsh_dc <> '1' "
        sql = sql & " ORDER BY bsh_chart ASC, bsh_ibymd ASC, bsh_ymd DESC "

        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        Dim rCnt As Integer = 0

        With sprList0.Sheets(nSheet)

            .RowCount = dt.Rows.Count

            For Each r As DataRow In dt.Rows

                nR = bshReadFromRs(r, True)

                ' The record kept in the first cell's Tag serves later lookups, but
                ' sprList0_CellClick reads the Auto column instead.
                .Cells(rCnt, 0).Tag = nR
                .Cells(rCnt, .Columns("차트번호").Index).Value = nR.Chart
                .Cells(rCnt, .Columns("수진자").Index).Value = nR.Suname
                .Cells(rCnt, .Columns("성").Index).Value = nR.Sex
                .Cells(rCnt, .Columns("나이").Index).Value = nR.Nai
                .Cells(rCnt, .Columns("입원일자").Index).Value = Format$(Val(nR.AdmissionDate), "0000-00-00")
                .Cells(rCnt, .Columns("시작일자").Index).Value = Format$(Val(nR.Ymd), "0000-00-00")
                .Cells(rCnt, .Columns("진료실").Index).Value = nR.Jinchal & " " & jinchalMyungSeek(nR.Jinchal, nR.Ymd, "")
                .Cells(rCnt, .Columns("병실").Index).Value = clsIt.GetBsCodeStr(nR.bsCode)
                .Cells(rCnt, .Columns("의뢰진료실").Index).Value = nR.fromJinchal & " " & jinchalMyungSeek(nR.fromJinchal, nR.Ymd, "")
                .Cells(rCnt, .Columns("Auto").Index).Value = nR.Auto

                ' Status "2" rows are coloured blue across every column.
                If nR.Status = "2" Then
                    .Cells(rCnt, 0, rCnt, .ColumnCount - 1).ForeColor = Color.Blue
                End If

                rCnt += 1

            Next
        End With

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Lists every bsh row of the patient with gubun '0', '2' or '3' and bsh_dc not '1', newest
    ''' first. The grid is cleared first, so a patient with no rows shows nothing.
    ''' </summary>
    Public Sub HistoryLoad(ByVal itAuto As Double)

        Dim dt As DataTable
        Dim sql As String
        Dim nR As bshRecord

        sprList1.Sheets(0).RowCount = 0

        sql = " SELECT * FROM bsh "
        sql = sql & " WHERE bsh_itauto = " & itAuto & " "
        sql = sql & " AND bsh_gubun IN ( '0', '2', '3' ) "
        sql = sql & " AND bsh_dc <> '1' "
        sql = sql & " ORDER BY bsh_ymd DESC "

        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        Dim rCnt As Integer = 0

        With sprList1.Sheets(0)

            .RowCount = dt.Rows.Count

            For Each r As DataRow In dt.Rows

                nR = bshReadFromRs(r, False)

                ' sprList1_CellClick reads this Tag to decide whether the row can be opened.
                .Cells(rCnt, 0).Tag = nR
                .Cells(rCnt, .Columns("입원일자").Index).Value = Format$(Val(nR.AdmissionDate), "0000-00-00")
                .Cells(rCnt, .Columns("시작일자").Index).Value = Format$(Val(nR.Ymd), "0000-00-00")
                .Cells(rCnt, .Columns("진료실").Index).Value = nR.Jinchal & " " & jinchalMyungSeek(nR.Jinchal, nR.Ymd, "")
                .Cells(rCnt, .Columns("병실").Index).Value = clsIt.GetBsCodeStr(nR.bsCode)
                .Cells(rCnt, .Columns("의뢰진료실").Index).Value = nR.fromJinchal & " " & jinchalMyungSeek(nR.fromJinchal, nR.Ymd, "")
                .Cells(rCnt, .Columns("구분").Index).Value = Trim(nR.Gubun) & " " & bshGubunNameSeek(nR.Gubun)
                .Cells(rCnt, .Columns("Auto").Index).Value = nR.Auto

                If nR.Status = "2" Then
                    .Cells(rCnt, 0, rCnt, .ColumnCount - 1).ForeColor = Color.Blue
                End If

                rCnt += 1

            Next
        End With

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Fills the editor from a record. The end picker gets its value from endDateSeek, not from the
    ''' record.
    ''' </summary>
    Private Sub transferDisplay(ByVal tbshR As bshRecord)

        lblInfo.Text = "수진자명: " & tbshR.Suname & "   성/나이: " & tbshR.Sex & "/" & Val(tbshR.Nai) &
            "   병실: " & clsIt.GetBsCodeStr(tbshR.bsCode) & "   입원일자: " & Format$(Val(tbshR.AdmissionDate), "0000-00-00")

        cmbFrom.Text = tbshR.fromJinchal & " " & jinchalMyungSeek(tbshR.fromJinchal, tbshR.Ymd, "")

        cmbTo.Text = tbshR.Jinchal & " " & jinchalMyungSeek(tbshR.Jinchal, tbshR.Ymd, "")

        dtpDate.Value = Format$(Val(tbshR.Ymd), "0000-00-00")

        Dim eDate As String

        eDate = endDateSeek(tbshR.Chart, tbshR.AdmissionDate, tbshR.Teymd, tbshR.Ymd)

        dtpSymd.Value = Format$(Val(tbshR.Ymd), "0000-00-00")
        dtpEymd.Value = Format$(Val(eDate), "0000-00-00")

        txtRequest.Text = tbshR.Request
        txtReply.Text = tbshR.Reply

    End Sub

    ''' <summary>
    ''' If bshYmdSeek returns a date, the end date is the day before it, so a returned 10th gives
    ''' the 9th. Otherwise it is the trimmed Teymd, if set. Failing both, it is ymd plus stayDays
    ''' minus one.
    ''' </summary>
    Private Function endDateSeek(Chart As String, Ibymd As String, Teymd As String, ymd As String) As String

        Dim eDate = bshYmdSeek(Chart, Ibymd, ymd)


        If Trim(eDate) = "" Then
            If Trim(Teymd) <> "" Then
                Return Trim(Teymd)
            Else
                ' stayDays comes from Setup103 when numeric, defaults to 7 and is capped at 31;
                ' only the upper bound is enforced. With 7, a start on the 1st ends on the 7th.
                Dim stayDays = 7
                If IsNumeric(WSREC.Setup103) Then
                    stayDays = WSREC.Setup103
                End If
                If stayDays > 31 Then
                    stayDays = 31
                End If
                Return Format$(DateAdd("d", stayDays - 1, Format$(Val(ymd), "0000-00-00")), "yyyyMMdd")
            End If
        Else
            Return Format$(DateAdd("d", -1, Format$(Val(eDate), "0000-00-00")), "yyyyMMdd")
        End If


    End Function

    ''' <summary>
    ''' Each of the three combos is refilled every time it gets focus, with the doctors valid on
    ''' dtpDate's day.
    ''' </summary>
    Private Sub cmbFrom_Enter(sender As Object, e As EventArgs) _
    Handles cmbFrom.Enter, cmbTo.Enter, cmbJinchal.Enter

        ComboSet(Format$(dtpDate.Value, "yyyyMMdd"), sender)

    End Sub

    ''' <summary>
    ''' A doctor row qualifies if it started by Ymd and either has no stop date or stops on or after
    ''' Ymd.
    ''' </summary>
    Sub ComboSet(ByVal Ymd As String, ByVal Cmb As ComboBoxEx)

        Dim dt As DataTable
        Dim sql As String
        Dim saveValue As String = ""

        With Cmb
            ' The current text is saved because Items.Clear would lose it. It is restored only
            ' when non-blank.
            Dim tText As String = .Text
            .Items.Clear()

            sql = " SELECT doctor_code, doctor_myung, doctor_name, doctor_jungji FROM doctor "
            sql = sql & " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(Ymd) & "' ) "
            sql = sql & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(Ymd) & "' AND doctor_jungji >= '" & SqlText(Ymd) & "' )) "
            ' Ordering by code and then by newest doctor_ymd puts each code's latest row first.
            ' saveValue then skips the later rows of the same code, so each code appears once with
            ' its latest myung.
            sql = sql & " ORDER BY doctor_code ASC, doctor_ymd DESC "

            dt = My_SELECT(myCon, sql, WSREC.DBDir)

            If dt.Rows.Count > 0 Then

                For Each r As DataRow In dt.Rows

                    Dim nCode As String = Trim(r.Item("doctor_code") & "")

                    If Trim(saveValue) <> Trim(nCode) Then
                        Cmb.Items.Add(nCode & " " & Trim(r.Item("doctor_myung") & ""))
                        saveValue = Trim(nCode)
                    End If

                Next

            End If

            dt = Nothing

            If Trim(tText) <> "" Then
                .Text = tText
            End If

        End With

    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        ' FormLoadChk keeps list reloads from firing while the form is still being set up.
        If FormLoadChk = True Then listLoad()
    End Sub

    Private Sub sprList0_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList0.CellClick

        Dim nSheet As Integer = sprList0.ActiveSheetIndex

        With sprList0.Sheets(nSheet)

            If .RowCount = 0 Or e.Row < 0 Then Exit Sub

            ' On header clicks, a right click opens the search for that column. A left click on
            ' column 0 of sheet 0 toggles every row's check, using the header Tag "C" to remember
            ' the state. Left clicks on other columns sort.
            If e.ColumnHeader Then
                If e.Button = MouseButtons.Right Then
                    SprSearchShow(sprList0, sprList0.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                Else
                    Select Case e.Column
                        Case 0
                            If nSheet = 0 Then
                                Dim nAll As Boolean = If(Trim(.ColumnHeader.Cells(e.Row, e.Column).Tag) = "C", False, True)
                                spreadAllChecking(nSheet, nAll)
                                .ColumnHeader.Cells(e.Row, e.Column).Tag = If(nAll, "C", "")
                            End If
                        Case Else
                            SpreadSort(sprList0, e)
                    End Select
                End If
            Else
                Select Case e.Column
                    ' Column 0 holds the check box, so clicking it loads nothing.
                    Case 0
                    Case Else
                        ' A row with no positive Auto value is ignored.
                        Dim nAuto As Integer = Val(.Cells(e.Row, .Columns("Auto").Index).Value)
                        If nAuto <= 0 Then Exit Sub
                        transferClear()
                        transferLoad(nAuto)
                End Select
            End If

        End With

    End Sub

    Private Sub spreadAllChecking(ByVal nSheet As Integer, ByVal nChecked As Boolean)

        With sprList0.Sheets(nSheet)

            ' GetLastNonEmptyRow gives -1 on an empty sheet, so the loop then does nothing.
            Dim max_row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For rCnt = 0 To max_row
                .Cells(rCnt, 0).Value = nChecked
            Next

        End With

    End Sub

    Private Sub sprList1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList1.CellClick

        With sprList1.ActiveSheet
            If .RowCount = 0 Or e.Row < 0 Then Exit Sub
            SpreadSort(sprList1, e)

            If TypeOf .Cells(e.Row, 0).Tag Is bshRecord Then

                Dim nR As bshRecord = .Cells(e.Row, 0).Tag

                If nR.Auto = 0 Then Exit Sub

                ' Only records with gubun "2" or "3" can be opened from the history.
                Select Case nR.Gubun
                    Case "2", "3"
                    Case Else
                        Msg("진료실 변경 상태인 경우만 등록 할 수 있습니다!!", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                End Select

                ' On the TRANSFERINDEX side, the record's target jinchal must equal PJinchal; on
                ' the other side, its from-side jinchal must.
                If TRANSFERINDEX = True Then
                    If Trim(nR.Jinchal) <> Trim(PJinchal) Then
                        Msg("해당 의사에게 요청된 Transfer만 확인할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If
                Else
                    If Trim(nR.fromJinchal) <> Trim(PJinchal) Then
                        Msg("해당 의사로 등록된 Transfer만 확인할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If
                End If

                ' notHistory is True here, so the history grid the user clicked in is kept instead
                ' of being reloaded.
                transferClear(True)
                transferLoad(nR.Auto, True)

            End If


        End With

    End Sub

    ''' <summary>
    ''' Resets the editor and CurrentBshRecord. notHistory keeps the history grid's rows.
    ''' </summary>
    Public Sub transferClear(Optional ByVal notHistory As Boolean = False)

        dtpSymd.Value = Date.Now
        dtpEymd.Value = Date.Now

        lblInfo.Text = "환자를 선택해주세요."

        cmbFrom.Text = ""
        cmbTo.Text = ""
        txtRequest.Text = ""
        txtReply.Text = ""
        If notHistory = False Then
            sprList1.Sheets(0).RowCount = 0
        End If

        CurrentBshRecord.Initialize()

    End Sub

    Private Function transferLoad(ByVal bshAuto As Double, Optional ByVal notHistory As Boolean = False) As Boolean

        ' On failure, nothing is displayed and CurrentBshRecord is left as bshReadFromAuto left
        ' it.
        If Not bshReadFromAuto(CurrentBshRecord, bshAuto) Then
            transferLoad = False
            Exit Function
        End If

        transferDisplay(CurrentBshRecord)
        If notHistory = False Then
            HistoryLoad(CurrentBshRecord.itAuto)
        End If

        transferLoad = True

    End Function

    Private Sub dtpYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpYmd.ValueChanged
        If FormLoadChk = True Then listLoad()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Clears the editor and reloads the active list sheet.
        transferClear()
        listLoad()
    End Sub

    Private Sub bshTableInsert(ByVal obshR As bshRecord)

        Dim sql As String

        ' bsh_auto is passed as NULL, so REPLACE INTO adds a new row unless another unique key
        ' matches an existing one. The insert and request timestamps are the server's now() in
        ' yyyyMMddHHmmss form, bsh_dc is '0', and the current user is recorded as both inserting
        ' and requesting user.
        sql = " REPLACE INTO bsh "
        sql = sql & " ( bsh_auto, bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc1, bsh_etc2, bsh_etc3, bsh_jinchal, bsh_time, bsh_sayu, bsh_dc, bsh_indate, "
        sql = sql & " bsh_update, bsh_dcdate, bsh_inuser, bsh_upuser, bsh_dcuser, bsh_insign, bsh_upsign, bsh_dcsign, bsh_incert, bsh_upcert, bsh_dccert, bsh_etc4, bsh_etc5, "
        sql = sql & " bsh_gubun, bsh_fromjinchal, bsh_frombscode, bsh_status, bsh_request, bsh_reply, bsh_reqdate, bsh_repdate, bsh_requser, bsh_repuser, bsh_reqsign, bsh_repsign, "
        sql = sql & " bsh_reqcert, bsh_repcert, bsh_etc6, bsh_etc7, bsh_etc8, bsh_etc9, bsh_etc10 ) "
        sql = sql & " VALUES ( "
        sql = sql & " NULL, " & obshR.itAuto & ", '" & SqlText(obshR.Chart) & "', '" & SqlText(obshR.AdmissionDate) & "', '" & SqlText(obshR.Ymd) & "', '" & SqlText(obshR.bsCode) & "', '', '', '', '" & SqlText(obshR.Jinchal) & "', "
        sql = sql & " '" & SqlText(obshR.Time) & "', '" & SqlText(obshR.Sayu) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(UserRecord.ID) & "', '', '', '" & SqlText(EMRSignAuto) & "', NULL, NULL, '', '', '', '', '', "
        sql = sql & " '" & SqlText(obshR.Gubun) & "', '" & SqlText(obshR.fromJinchal) & "', '" & SqlText(obshR.fromBsCode) & "', '" & SqlText(obshR.Status) & "', '" & SqlText(obshR.Request) & "', '" & SqlText(obshR.Reply) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', "
        sql = sql & " '" & SqlText(UserRecord.ID) & "', '', '" & SqlText(obshR.reqSign) & "', '" & SqlText(obshR.repSign) & "', '', '', '', '', '', '', '' ) "

        My_EXECUTE(myCon, sql, WSREC.DBDir)

    End Sub

End Class
