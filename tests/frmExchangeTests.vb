Imports fentaDex
Imports pelnodexModCommon.modCommon
Imports Xunit

Public Class frmExchangeTests

    Private Function Open(ParamArray args() As String) As frmExchange
        ' Prepends the form name, so callers pass only the chart, the admission date and the date
        ' to show.
        Return TestDb.Open(Of frmExchange)({"frmExchange"}.Concat(args).ToArray())
    End Function

    Private Sub DoubleClick(frm As frmExchange, row As Integer)
        ' Raises CellDoubleClick on column 0 of the row, which loads that history row into the
        ' edit fields.
        Grid.RaiseCell(frm.sprChange, "CellDoubleClick", row, 0)
    End Sub

    ''' <summary>A key pressed in box, as the keyboard raises it.</summary>
    Private Sub KeyDown(box As Control, key As Keys)
        ' Raising OnKeyDown directly runs the box's key handlers without a real keyboard, so focus
        ' moves can be checked.
        ControlEvents.Raise(box, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' The ward, room and bed boxes join into one code: for example 102, 0202 and 01 give 102020201
    ''' in bsh_bscode and it_bscode.
    ''' </summary>
    Private Sub SetBed(frm As frmExchange, dong As String, sil As String, bed As String)
        frm.txtDong.Text = dong
        frm.txtSil.Text = sil
        frm.txtBed.Text = bed
    End Sub

    <Theory>
    <InlineData("20261215", "102/0201/02", "2026-12-21")>
    <InlineData("20261207", "102/0201/01", "2026-12-09")>
    Public Sub Opening_shows_the_doctor_and_bed_on_the_date_the_history_and_the_period(ymd As String, bed As String, eymd As String)
        Using frm = Open("12345", "20261205", ymd)
            Assert.Equal("03 신경과", frm.cmbOJinchal.Text)
            Assert.Equal(bed, frm.txtOBsCode.Text)
            Assert.Equal("03 신경과", frm.cmbJinchal.Text)
            Assert.Equal(bed, frm.txtDong.Text & "/" & frm.txtSil.Text & "/" & frm.txtBed.Text)
            With frm.sprChange.Sheets(0)
                ' Two history rows, newest first: row 0 is the 10 December change and row 1 is the
                ' 5 December admission.
                Assert.Equal(2, .RowCount)
                Assert.Equal("2026-12-10", .Cells(0, 0).Value)
                Assert.Equal("박지훈", .Cells(0, 2).Value)
            End With
            ' Format of Val renders 20261215 as 2026-12-15, the picker's text.
            Assert.Equal(Format(Val(ymd), "0000-00-00"), frm.dtpSymd.Text)
            Assert.Equal(eymd, frm.dtpEymd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Opening_an_unknown_stay_gives_no_form()
        TestDb.Fresh()
        ' After Fresh there is no stay for chart 12345 admitted 20260101, so PrepareForm gives
        ' Nothing.
        Assert.Null(modStart.PrepareForm({"frmExchange", "12345", "20260101", "20260101"}))
    End Sub

    <Fact>
    Public Sub Double_click_loads_a_history_row()
        Using frm = Open("12345", "20261205", "20261215")
            ' Row 1 is the admission, so loading it brings back 5 December, 09:15, room 0201, bed
            ' 01 and its reason.
            DoubleClick(frm, 1)
            Assert.Equal("2026-12-05", frm.dtpYmd.Text)
            Assert.Equal("09:15", Format(frm.dtpTime.Value, "HH:mm"))
            Assert.Equal("0201", frm.txtSil.Text)
            Assert.Equal("01", frm.txtBed.Text)
            Assert.Equal("입원", frm.txtSayu.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("12345", "20261205", "20261215", "20261207", "", "", "01")>
    <InlineData("12345", "20261205", "20261215", "20261201", "입원일자( 2026년 12월 05일)보다 작습니다.!!", "적용일자가 입원일자( 2026년 12월 05일)보다 작습니다.!!", "02")>
    <InlineData("10009", "20261001", "20261010", "20261025", "퇴원일자( 2026년 10월 20일)보다 큽니다.!!", "적용일자가 퇴원일자(2026년 10월 20일)보다 큽니다.!!", "02")>
    Public Sub Changing_the_date_rereads_within_the_stay(chart As String, ibymd As String, openYmd As String, ymd As String, message As String, saveMessage As String, bed As String)
        Using frm = Open(chart, ibymd, openYmd), boxes As New MessageBoxes()
            ' Moving the date rereads the bed in force on the new date: 7 December gives 01. A
            ' date outside the stay keeps 02. That is 1 December before the 5 December admission,
            ' or 25 October after chart 10009's 20 October discharge.
            frm.dtpYmd.Value = CDate(Format(Val(ymd), "0000-00-00"))
            Assert.Equal(bed, frm.txtBed.Text)
            If message = "" Then
                Assert.Empty(boxes.Texts)
            Else
                ' For an outside date, the save ends with two messages in turn and writes nothing
                ' to bshlog.
                frm.btn_mSave.PerformClick()
                Assert.Equal({message, saveMessage}, boxes.Texts)
                Assert.Equal("0", TestDb.Scalar("SELECT COUNT(*) FROM bshlog"))
            End If
        End Using
    End Sub

    <Fact>
    Public Sub Enter_moves_from_ward_to_room_to_bed_to_reason()
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes()
            ' The bed is typed as 1, and the next assert shows it padded to 01 once Enter leaves
            ' the bed box.
            SetBed(frm, "102", "0202", "1")
            frm.txtDong.Focus()
            KeyDown(frm.txtDong, Keys.Return)
            Assert.True(frm.txtSil.Focused)
            KeyDown(frm.txtSil, Keys.Return)
            Assert.True(frm.txtBed.Focused)
            KeyDown(frm.txtBed, Keys.Return)
            Assert.True(frm.txtSayu.Focused)
            Assert.Equal("01", frm.txtBed.Text)
            Assert.Empty(boxes.Texts)
        End Using
    End Sub

    <Theory>
    <InlineData("102", "0209", "01", "등록된 병실이 아닙니다.!!")>
    <InlineData("102", "0202", "03", "등록된 병상을 초과하였습니다.!!")>
    <InlineData("101", "0101", "01", "이미 등록된 병상입니다. 다른 병상을 선택해주세요.!!!")>
    Public Sub Enter_on_the_bed_checks_the_room(dong As String, sil As String, bed As String, message As String)
        ' Enter on the bed checks the room. An unregistered room, a bed number above the room's
        ' bed count, or a bed already taken each show their message and keep focus off the reason
        ' box.
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes()
            SetBed(frm, dong, sil, bed)
            frm.txtBed.Focus()
            KeyDown(frm.txtBed, Keys.Return)
            Assert.Equal(message, boxes.Texts(0))
            Assert.False(frm.txtSayu.Focused)
        End Using
    End Sub

    <Theory>
    <InlineData("03 신경과", "102", "0202", "01", "1", "03", "102020102", "0")>
    <InlineData("02 외과", "102", "0201", "02", "2", "03", "102020102", "1")>
    <InlineData("02 외과", "102", "0202", "01", "3", "03", "102020102", "1")>
    Public Sub Save_writes_the_change_and_the_stay(office As String, dong As String, sil As String, bed As String, gubun As String, fromJinchal As String, fromBsCode As String, notices As String)
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes()
            frm.cmbJinchal.Text = office
            ' bsh_gubun follows what changed. A bed-only change gives 1, an office-only change
            ' gives 2, and both give 3. bsh_fromjinchal and bsh_frombscode keep the prior 03 and
            ' 102020102. An addorder row for the old office 03 is written only when the office
            ' changes.
            SetBed(frm, dong, sil, bed)
            ' The reason holds double quotes and an apostrophe, so the asserts show it is stored
            ' unchanged through the SQL.
            frm.txtSayu.Text = "보호자 ""O'Brien"" 요청"
            frm.btn_mSave.PerformClick()
            Assert.Equal({"변경되었습니다.!!!"}, boxes.Texts)
            Assert.False(frm.Visible)
            Dim where = " WHERE bsh_chart = '12345' AND bsh_ymd = '20261215'"
            Assert.Equal(gubun & "|" & fromJinchal & "|" & fromBsCode & "|" & Left(office, 2) & "|" & dong & sil & bed & "|보호자 ""O'Brien"" 요청",
                         TestDb.Scalar("SELECT CONCAT_WS('|', bsh_gubun, bsh_fromjinchal, bsh_frombscode, bsh_jinchal, bsh_bscode, bsh_sayu) FROM bsh" & where))
            ' Each save also writes a bshlog row marked in bsh_etc4.
            Assert.Equal("진료실병실변환", TestDb.Scalar("SELECT bsh_etc4 FROM bshlog" & where))
            Assert.Equal(Left(office, 2) & dong & sil & bed, TestDb.Scalar("SELECT CONCAT(it_jinchal, it_bscode) FROM it WHERE it_chart = '12345'"))
            ' itlog receives the new bed code along with it.
            Assert.Equal(dong & sil & bed, TestDb.Scalar("SELECT it_bscode FROM itlog WHERE it_chart = '12345'"))
            Assert.Equal(notices, TestDb.Scalar("SELECT COUNT(*) FROM addorder WHERE ad_index = '31' AND ad_jinchal = '03' AND ad_chart = '12345'"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_on_a_date_with_a_change_updates_it()
        ' Opening on 10 December and loading that date's change makes the save update the row in
        ' place: there are still two bsh rows, and the new reason is stored.
        Using frm = Open("12345", "20261205", "20261210"), boxes As New MessageBoxes()
            DoubleClick(frm, 0)
            frm.txtSayu.Text = "창가 병상 'A' 요청"
            frm.btn_mSave.PerformClick()
            Assert.Equal({"변경되었습니다.!!!"}, boxes.Texts)
            Assert.Equal("2|창가 병상 'A' 요청|102020102", TestDb.Scalar("SELECT CONCAT_WS('|', COUNT(*), MAX(bsh_sayu), MAX(bsh_bscode)) FROM bsh WHERE bsh_chart = '12345'"))
        End Using
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, "2")>
    <InlineData(DialogResult.No, "1")>
    Public Sub Save_with_EMR_certification_asks_to_add_a_second_change_on_the_date(answer As DialogResult, rows As String)
        TestDb.Fresh()
        BaseListR.EMR인증.사용 = True
        Try
            ' With the EMR setting on and a change already on the date, the form asks whether to
            ' add another row. Yes inserts a second row at 15:00. No updates the existing row,
            ' which then carries time 1500 and the new bed.
            Using frm = Open("12345", "20261205", "20261210"), boxes As New MessageBoxes(answer)
                frm.dtpTime.Value = #12/10/2026 3:00:00 PM#
                SetBed(frm, "102", "0202", "01")
                frm.btn_mSave.PerformClick()
                Assert.Equal({"동일한 일자에 병실을 추가하시겠습니까?", "변경되었습니다.!!!"}, boxes.Texts)
                Assert.Equal(rows, TestDb.Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '12345' AND bsh_ymd = '20261210'"))
                Assert.Equal("102020201", TestDb.Scalar("SELECT bsh_bscode FROM bsh WHERE bsh_chart = '12345' AND bsh_time = '1500'"))
            End Using
        Finally
            ' The EMR setting is global and is switched off again even when an assert fails.
            BaseListR.EMR인증.사용 = False
        End Try
    End Sub

    <Theory>
    <InlineData(True, True, "20261210 01 01,20261220 02 02", "20261215")>
    <InlineData(True, False, "20261210 01 01,20261220 02 02", "99991231")>
    <InlineData(False, True, "20261210 01 01,20261220 01 01", "99991231")>
    Public Sub Save_with_data_conversion_moves_the_period_to_the_new_office(exchange As Boolean, prn As Boolean, orders As String, prnEnd As String)
        ' Only with chk_Exchange on do jr202612 rows from the 15 December date onward move to
        ' office 02 in both jr_jinchal and jr_kwamok. The 10 December row stays at 01.
        ' chkPRNExchange ends odr on that date only together with chk_Exchange; otherwise or_eymd
        ' stays 99991231.
        Using frm = Open("10001", "20261120", "20261215"), boxes As New MessageBoxes()
            frm.cmbJinchal.Text = "02 외과"
            frm.chk_Exchange.Checked = exchange
            frm.chkPRNExchange.Checked = prn
            frm.btn_mSave.PerformClick()
            Assert.Equal({"변경되었습니다.!!!"}, boxes.Texts)
            Assert.Equal(orders, TestDb.Scalar("SELECT GROUP_CONCAT(CONCAT_WS(' ', jr_ymd, jr_jinchal, jr_kwamok) ORDER BY jr_ymd) FROM jinryo1.jr202612 WHERE jr_chart = '10001'"))
            Assert.Equal(prnEnd, TestDb.Scalar("SELECT or_eymd FROM odr WHERE or_chart = '10001'"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_with_data_conversion_moves_the_period_to_the_new_bed()
        Using frm = Open("10001", "20261120", "20261210"), boxes As New MessageBoxes()
            ' A bed change with conversion rewrites stayoverlist to 101010102. Because the office
            ' is unchanged, jr_jinchal stays 01.
            SetBed(frm, "101", "0101", "02")
            frm.chk_Exchange.Checked = True
            frm.btn_mSave.PerformClick()
            Assert.Equal({"변경되었습니다.!!!"}, boxes.Texts)
            Assert.Equal("101010102", TestDb.Scalar("SELECT sol_bscode FROM stayoverlist WHERE sol_chart = '10001'"))
            Assert.Equal("01", TestDb.Scalar("SELECT jr_jinchal FROM jinryo1.jr202612 WHERE jr_chart = '10001' AND jr_ymd = '20261210'"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_needs_an_office_or_a_ward()
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes()
            frm.cmbJinchal.Text = ""
            ' With both the office and the ward empty, the save is refused and the two sample bsh
            ' rows remain.
            SetBed(frm, "", "", "")
            frm.btn_mSave.PerformClick()
            Assert.Equal({"진료실이나 병동중 하나는 입력하세요.!!"}, boxes.Texts)
            Assert.Equal("2", TestDb.Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '12345'"))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_removes_the_change_and_resets_the_stay()
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes(DialogResult.Yes)
            ' Row 0 is the 10 December change. Deleting it puts it and itlog back to the admission
            ' bed 102020101 and leaves one history row.
            DoubleClick(frm, 0)
            frm.btn_mDelete.PerformClick()
            Assert.Equal({"해당 적용일자를 삭제하시겠습니까?"}, boxes.Texts)
            Assert.Equal("0", TestDb.Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '12345' AND bsh_ymd = '20261210'"))
            Assert.Equal("102020101", TestDb.Scalar("SELECT it_bscode FROM it WHERE it_chart = '12345'"))
            Assert.Equal("102020101", TestDb.Scalar("SELECT it_bscode FROM itlog WHERE it_chart = '12345'"))
            Assert.Equal(1, frm.sprChange.Sheets(0).RowCount)
        End Using
    End Sub

    <Theory>
    <InlineData(0, DialogResult.No, "해당 적용일자를 삭제하시겠습니까?")>
    <InlineData(1, DialogResult.Yes, "입원일자의 병실이나 진료실은 삭제할 수 없습니다.!!")>
    Public Sub Delete_keeps_the_row_when_refused(row As Integer, answer As DialogResult, message As String)
        ' Deletion is refused either when the confirmation is answered No, or for row 1, the
        ' admission row, where the refusal is the last message shown. Both bsh rows remain.
        Using frm = Open("12345", "20261205", "20261215"), boxes As New MessageBoxes(answer)
            DoubleClick(frm, row)
            frm.btn_mDelete.PerformClick()
            Assert.Equal(message, boxes.Last)
            Assert.Equal("2", TestDb.Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '12345'"))
        End Using
    End Sub

    <Fact>
    Public Sub Car_insurance_reason_shows_and_is_saved()
        ' For this stay the room-reason group opens with option 2 chosen and the deferral box
        ' hidden. Option 0 for room 0102 needs txtReason filled before the save goes through, and
        ' the save stores M, the reason and 0 in bsh_etc1 to bsh_etc3.
        Using frm = Open("10009", "20261001", "20261010"), boxes As New MessageBoxes()
            Assert.True(frm.grpBedReason.Visible)
            Assert.True(frm.optBedReason2.Checked)
            Assert.False(frm.chkNotDeferBed.Visible)
            SetBed(frm, "101", "0102", "01")
            frm.optBedReason0.Checked = True
            frm.btn_mSave.PerformClick()
            Assert.Equal("자동차보험 2,3인실 입원사유 내용을 기재하여야 합니다.!!", boxes.Last)
            frm.txtReason.Text = "욕창 치료"
            frm.btn_mSave.PerformClick()
            Assert.Equal("변경되었습니다.!!!", boxes.Last)
            Assert.Equal("M|욕창 치료|0", TestDb.Scalar("SELECT CONCAT_WS('|', bsh_etc1, bsh_etc2, bsh_etc3) FROM bsh WHERE bsh_chart = '10009' AND bsh_ymd = '20261010'"))
        End Using
    End Sub

    <Fact>
    Public Sub Deferral_room_box_shows_and_is_saved()
        TestDb.Fresh()
        ' With kSetup4 Y the deferral box shows instead of the reason group. Checking it stores
        ' bsh_etc3 1 and leaves bsh_etc1 empty. Finally resets the global.
        WKSREC(1).kSetup4 = "Y"
        Try
            Using frm = Open("10009", "20261001", "20261010"), boxes As New MessageBoxes()
                Assert.False(frm.grpBedReason.Visible)
                Assert.True(frm.chkNotDeferBed.Visible)
                frm.chkNotDeferBed.Checked = True
                frm.txtSayu.Text = "감산유예 적용 안함"
                frm.btn_mSave.PerformClick()
                Assert.Equal({"변경되었습니다.!!!"}, boxes.Texts)
                Assert.Equal("|1", TestDb.Scalar("SELECT CONCAT_WS('|', bsh_etc1, bsh_etc3) FROM bsh WHERE bsh_chart = '10009' AND bsh_ymd = '20261010'"))
            End Using
        Finally
            WKSREC(1).kSetup4 = "N"
        End Try
    End Sub

End Class
