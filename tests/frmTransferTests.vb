Imports fentaDex
Imports Xunit

''' <summary>
''' xUnit tests that drive frmTransfer through its own controls against a seeded test database and
''' check what it shows and stores. Each test opens the form with start arguments through
''' TestDb.Open, selects rows by raising CellClick, and presses buttons with PerformClick. It then
''' checks grid rows, control text, the message boxes caught by MessageBoxes, and table rows read
''' back through Scalar. Every test shares that database; some call TestDb.Fresh before writing.
''' Saves and deletes on an existing transfer depend on Opened10009 first selecting its list row, so
''' the form has a loaded record.
''' </summary>
Public Class frmTransferTests

    ''' <summary>Opens the form as the start does: side, office, date, then chart, admission and EMRSIGN.</summary>
    Private Function Open(ParamArray args() As String) As frmTransfer
        ' The form name goes first, so the arguments reach the form as the name followed by side,
        ' office, date, chart, admission and EMRSIGN, in that order.
        Return TestDb.Open(Of frmTransfer)({"frmTransfer"}.Concat(args).ToArray())
    End Function

    Private Sub Click(spread As FarPoint.Win.Spread.FpSpread, row As Integer, column As Integer)
        ' Raises the grid's CellClick handler directly, so a test selects a row without any mouse
        ' input.
        Grid.RaiseCell(spread, "CellClick", row, column)
    End Sub

    ''' <summary>
    ''' Returns the value in column 1 of each row of the active sheet, joined by commas; an empty
    ''' sheet gives "", which is the value the tests expect for an empty list.
    ''' </summary>
    Private Function Charts(frm As frmTransfer) As String
        With frm.sprList0.ActiveSheet
            Return String.Join(",", Enumerable.Range(0, .RowCount).Select(Function(r) CStr(.Cells(r, 1).Value)))
        End With
    End Function

    ''' <summary>The transfer of chart 10009 on 20261005 (sample: office 02 asked office 01, no reply yet).</summary>
    Private Function Opened10009(side As String, office As String) As frmTransfer
        Dim frm = Open(side, office, "20261005")
        ' On the request side the pending transfer is listed on sheet index 1, not 0. For example,
        ' request/02 shows "" on tab 0 and 10009 on tab 1 in the list test.
        If side = "request" Then frm.sprList0.ActiveSheetIndex = 1
        Click(frm.sprList0, 0, 1)
        Return frm
    End Function

    Private Function Scalar(sql As String) As String
        Return TestDb.Scalar(sql)
    End Function

    ''' <summary>
    ''' Office 01 is asked in the sample transfer, so only it sees 10009 on the reply side; office
    ''' 02, which asked, sees it only on request tab 1.
    ''' </summary>
    <Theory>
    <InlineData("reply", "01", 0, "10009")>
    <InlineData("reply", "02", 0, "")>
    <InlineData("request", "02", 0, "")>
    <InlineData("request", "02", 1, "10009")>
    Public Sub Lists_show_the_transfers_of_the_office_and_tab(side As String, office As String, tab As Integer, charts As String)
        Using frm = Open(side, office, "20261005")
            frm.sprList0.ActiveSheetIndex = tab
            Assert.Equal(charts, Me.Charts(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Admitted_patients_list_shows_the_office_s_patients()
        Using frm = Open("request", "01", "20261215")
            ' Ticking chkAllList switches the list to the office's admitted patients and shows the
            ' batch panel used by the batch tests below.
            frm.chkAllList.Checked = True
            Assert.Equal("10001", Charts(frm))
            Assert.True(frm.pnlBatch.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub A_list_row_opens_the_transfer_and_its_history()
        Using frm = Opened10009("reply", "01")
            Assert.Equal("02 외과", frm.cmbFrom.Text)
            Assert.Equal("01 내과1", frm.cmbTo.Text)
            Assert.Equal("증상 악화로 전과 요청드립니다." & vbLf & "내과적 평가 부탁드립니다.", frm.txtRequest.Text)
            Assert.Equal("2026-10-20", frm.dtpEymd.Text)
            ' The history grid lists both entries for chart 10009, not only the transfer that was
            ' opened.
            Assert.Equal(2, frm.sprList1.Sheets(0).RowCount)
        End Using
    End Sub

    <Theory>
    <InlineData("request", "02", 0, "")>
    <InlineData("request", "02", 1, "진료실 변경 상태인 경우만 등록 할 수 있습니다!!")>
    <InlineData("request", "03", 0, "해당 의사로 등록된 Transfer만 확인할 수 있습니다.!!")>
    <InlineData("reply", "03", 0, "해당 의사에게 요청된 Transfer만 확인할 수 있습니다.!!")>
    Public Sub A_history_row_opens_only_an_office_change_of_the_office(side As String, office As String, row As Integer, message As String)
        ' The chart and admission date come in as start arguments, so the history grid loads
        ' without a list click; the row index picks which history entry is clicked.
        Using frm = Open(side, office, "20261005", "10009", "20261001"), boxes As New MessageBoxes()
            Click(frm.sprList1, row, 1)
            Assert.Equal(message, boxes.Last)
        End Using
    End Sub

    <Fact>
    Public Sub Save_a_request_moves_the_patient_to_the_office()
        Using frm = Open("request", "03", "20261215", "12345", "20261205"), boxes As New MessageBoxes()
            frm.cmbTo.Text = "02 외과"
            frm.txtRequest.Text = "협진 후 전과 요청드립니다."
            frm.chkExchange.Checked = True
            frm.btnSave.PerformClick()
            Assert.Empty(boxes.Texts)
            Dim where = " WHERE bsh_chart = '12345' AND bsh_ymd = '20261215'"
            ' One CONCAT_WS query joins seven columns with '|', so a single equality checks gubun
            ' 2, status 1, from office 03, to office 02, code, text and user together.
            Assert.Equal("2|1|03|02|102020102|협진 후 전과 요청드립니다.|admin", Scalar("SELECT CONCAT_WS('|', bsh_gubun, bsh_status, bsh_fromjinchal, bsh_jinchal, bsh_bscode, bsh_request, bsh_requser) FROM bsh" & where))
            Assert.Equal("Transfer Note", Scalar("SELECT bsh_etc4 FROM bshlog" & where))
            ' The addorder row with index '30' must carry the same time as the saved transfer, so
            ' the expected value is built from bsh_time read back from bsh.
            Assert.Equal("02|DR-02|" & Scalar("SELECT bsh_time FROM bsh" & where), Scalar("SELECT CONCAT_WS('|', ad_jinchal, ad_etc1, ad_time) FROM addorder WHERE ad_index = '30' AND ad_chart = '12345'"))
            Assert.Equal("02", Scalar("SELECT it_jinchal FROM it WHERE it_chart = '12345'"))
            Assert.Equal("02|admin", Scalar("SELECT CONCAT_WS('|', it_jinchal, it_username) FROM itlog WHERE it_chart = '12345'"))
            ' The visit row changes in jinryo1.jr202612, the table named for the year and month of
            ' the date 20261215.
            Assert.Equal("02", Scalar("SELECT jr_jinchal FROM jinryo1.jr202612 WHERE jr_chart = '12345' AND jr_ymd = '20261215'"))
            ' After a successful save the form drops the patient and shows its select-a-patient
            ' prompt again.
            Assert.Equal("환자를 선택해주세요.", frm.lblInfo.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("9", "reply", "01", "2|증상 악화로 전과 요청드립니다. 내과적 평가 부탁드립니다.|전과 수락합니다. ""O'Neil""")>
    <InlineData("1", "reply", "01", "2|증상 악화로 전과 요청드립니다. 내과적 평가 부탁드립니다.|전과 수락합니다. ""O'Neil""")>
    <InlineData("1", "request", "02", "1|O'Neil 선생님께 전과 요청|")>
    Public Sub Save_an_opened_transfer_writes_the_reply_or_the_request(part As String, side As String, office As String, saved As String)
        ' The signed-in user is kept here and assigned back in Finally, because this test sets
        ' Part on it.
        Dim admin = modStart.SignedInUser
        ' A fresh database keeps an earlier test's save on chart 10009 from changing the row
        ' checked below.
        TestDb.Fresh()
        modStart.SignedInUser.Part = part
        Try
            Using frm = Opened10009(side, office), boxes As New MessageBoxes()
                ' The texts hold a single quote and double quotes, so the check at the end shows
                ' they are stored exactly as typed.
                If side = "request" Then frm.txtRequest.Text = "O'Neil 선생님께 전과 요청" Else frm.txtReply.Text = "전과 수락합니다. ""O'Neil"""
                ' Checked case by case: part 9 on reply gives True, part 1 on reply gives False,
                ' and the request side gives True.
                Assert.Equal(part = "9" Or side = "request", frm.txtRequest.Enabled)
                frm.btnSave.PerformClick()
                Assert.Empty(boxes.Texts)
                ' In the MySQL literal '\n' is a newline, so the two-line request is flattened to
                ' one line. Status reads 2 after a reply and 1 after a request edit.
                Assert.Equal(saved, Scalar("SELECT CONCAT_WS('|', bsh_status, REPLACE(bsh_request, '\n', ' '), bsh_reply) FROM bsh WHERE bsh_chart = '10009' AND bsh_ymd = '20261005'"))
            End Using
        Finally
            modStart.SignedInUser = admin
        End Try
    End Sub

    <Theory>
    <InlineData("", "", "", "전과 할 환자를 선택하세요.!!")>
    <InlineData("", "", "03 신경과", "이전진료실과 Trasfer 진료실이 같습니다.!!")>
    <InlineData("", "", "외과", "진료실 선택이 잘 못되었습니다.!!")>
    <InlineData("20261201", "", "02 외과", "시작일자가 입원일자보다 작습니다.!!")>
    <InlineData("", "20261214", "02 외과", "변환시작일자가 변환종료일자보다 큽니다.!!")>
    Public Sub Save_checks_the_transfer(dateYmd As String, eymd As String, toOffice As String, message As String)
        ' Only the first case expects the no-patient message, so only it opens the form without a
        ' chart.
        Dim chart = If(message.StartsWith("전과 할"), "", "12345")
        Using frm = Open("request", "03", "20261215", chart, "20261205"), boxes As New MessageBoxes()
            frm.cmbTo.Text = toOffice
            frm.chkExchange.Checked = True
            ' Val and Format turn "20261201" into "2026-12-01", which CDate parses for the picker.
            If dateYmd <> "" Then frm.dtpDate.Value = CDate(Format(Val(dateYmd), "0000-00-00"))
            If eymd <> "" Then frm.dtpEymd.Value = CDate(Format(Val(eymd), "0000-00-00"))
            frm.btnSave.PerformClick()
            Assert.Equal({message}, boxes.Texts)
            ' A refused save must leave bshlog empty, so the form writes the log only after every
            ' check passes.
            Assert.Equal("0", Scalar("SELECT COUNT(*) FROM bshlog"))
        End Using
    End Sub

    <Fact>
    Public Sub Save_after_the_discharge_date_is_refused()
        Using frm = Open("request", "01", "20261015", "10009", "20261001"), boxes As New MessageBoxes()
            frm.cmbTo.Text = "03 신경과"
            ' The admission opened here is one the form treats as discharged before this date, so
            ' the save is refused before anything is written.
            frm.dtpDate.Value = #10/25/2026#
            frm.btnSave.PerformClick()
            Assert.Equal({"시작일자가 퇴원일자보다 큽니다.!!"}, boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_cancels_the_transfer()
        Using frm = Opened10009("reply", "01"), boxes As New MessageBoxes()
            frm.txtReply.Text = "확인"
            frm.btnSave.PerformClick()
            ' After the reply is saved, the transfer is reselected from sheet 1 so that Delete
            ' acts on a loaded record.
            frm.sprList0.ActiveSheetIndex = 1
            Click(frm.sprList0, 0, 1)
            frm.btnDelete.PerformClick()
            Assert.Equal({"전과(Transfer) 기록을 삭제하시겠습니까?"}, boxes.Texts)
            Assert.Equal("0", Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '10009' AND bsh_ymd = '20261005'"))
            ' Delete removes the bsh row but leaves a bshlog row with bsh_dc set to 1 and the
            ' deleting user.
            Assert.Equal("1|admin", Scalar("SELECT CONCAT_WS('|', bsh_dc, bsh_dcuser) FROM bshlog WHERE bsh_chart = '10009'"))
            ' The patient's office goes back to 02, the office that made the request, and an
            ' addorder row with index '31' records the cancel message for office 01.
            Assert.Equal("02", Scalar("SELECT it_jinchal FROM it WHERE it_chart = '10009'"))
            Assert.Equal("01", Scalar("SELECT ad_jinchal FROM addorder WHERE ad_index = '31' AND ad_message LIKE '%전과를 취소하였습니다.!!'"))
            Assert.Equal("", Charts(frm))
        End Using
    End Sub

    <Theory>
    <InlineData("02", "20261005", "10009", "20261001", DialogResult.No, "전과(Transfer) 기록을 삭제하시겠습니까?")>
    <InlineData("03", "20261205", "12345", "20261205", DialogResult.Yes, "입원일자의 병실이나 진료실은 삭제할 수 없습니다.!!")>
    <InlineData("03", "20261215", "12345", "20261205", DialogResult.Yes, "삭제할 환자를 선택하세요.!!")>
    Public Sub Delete_keeps_the_row_when_refused(office As String, ymd As String, chart As String, ibymd As String, answer As DialogResult, message As String)
        ' MessageBoxes is given the reply to the delete confirmation; answering No must stop the
        ' delete just as the two refusals do.
        Using frm = Open("request", office, ymd, chart, ibymd), boxes As New MessageBoxes(answer)
            frm.btnDelete.PerformClick()
            Assert.Equal(message, boxes.Last)
            ' The seeded bsh table holds 6 rows, so any deleted row would lower this count.
            Assert.Equal("6", Scalar("SELECT COUNT(*) FROM bsh"))
        End Using
    End Sub

    <Fact>
    Public Sub Batch_change_moves_the_ticked_patients_to_the_office()
        Using frm = Open("request", "01", "20261215"), boxes As New MessageBoxes()
            frm.chkAllList.Checked = True
            ' Column 0 of the admitted list is the tick box the batch change reads.
            frm.sprList0.ActiveSheet.Cells(0, 0).Value = True
            frm.cmbJinchal.Text = "02 외과"
            frm.btnBatchSave.PerformClick()
            Assert.Empty(boxes.Texts)
            ' A batch change stores status 0, where a single request saved with chkExchange stores
            ' status 1.
            Assert.Equal("2|0|01|02", Scalar("SELECT CONCAT_WS('|', bsh_gubun, bsh_status, bsh_fromjinchal, bsh_jinchal) FROM bsh WHERE bsh_chart = '10001' AND bsh_ymd = '20261215'"))
            Assert.Equal("02", Scalar("SELECT it_jinchal FROM it WHERE it_chart = '10001'"))
            Assert.Equal("1", Scalar("SELECT COUNT(*) FROM addorder WHERE ad_index = '30' AND ad_chart = '10001'"))
            ' The visit row on 20261220 moves as well, so dates after the transfer date are
            ' changed too.
            Assert.Equal("02", Scalar("SELECT jr_jinchal FROM jinryo1.jr202612 WHERE jr_chart = '10001' AND jr_ymd = '20261220'"))
            ' Once moved, the patient no longer belongs to office 01, so the admitted list comes
            ' back empty.
            Assert.Equal("", Charts(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Batch_change_needs_an_office()
        Using frm = Open("request", "01", "20261215"), boxes As New MessageBoxes()
            frm.chkAllList.Checked = True
            frm.sprList0.ActiveSheet.Cells(0, 0).Value = True
            frm.btnBatchSave.PerformClick()
            Assert.Equal({"일괄변경 진료실을 선택하세요.!!"}, boxes.Texts)
            Assert.Equal("0", Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '10001' AND bsh_ymd = '20261215'"))
        End Using
    End Sub

    <Fact>
    Public Sub Phrases_are_picked_into_the_text_and_registered()
        ' Dialogs.Pick makes the phrase dialog return a phrase, which btnSeek0 appends as a new
        ' line.
        Using frm = Open("request", "03", "20261215", "12345", "20261205"), boxes As New MessageBoxes(), dialogs As New Dialogs(Dialogs.Pick())
            frm.txtRequest.Text = "야간 발열 지속"
            frm.btnSeek0.PerformClick()
            ' The text box may store CRLF, so line endings are normalised before comparing.
            Assert.Equal("야간 발열 지속" & vbLf & "협진 및 전과 요청드립니다.", frm.txtRequest.Text.Replace(vbCrLf, vbLf))
            frm.txtRequest.Text = "야간 발열 지속"
            frm.btnInput0.PerformClick()
            Assert.Equal({"상용구로 등록되었습니다."}, boxes.Texts)
            ' The registered phrase is stored under gubun '10' with the office code 03 of the
            ' form.
            Assert.Equal("03", Scalar("SELECT so_code FROM so WHERE so_gubun = '10' AND so_myung = '야간 발열 지속'"))
        End Using
    End Sub

    <Theory>
    <InlineData(True, "")>
    <InlineData(False, "사인을 하셔야 저장 할 수 있습니다.!!")>
    Public Sub Save_with_EMRSIGN_asks_for_a_signature_and_keeps_its_key(sign As Boolean, message As String)
        ' The sixth start argument "1" turns on signing, so Save opens the signature dialog that
        ' Dialogs answers.
        Using frm = Open("request", "03", "20261215", "12345", "20261205", "1"), boxes As New MessageBoxes(),
              dialogs As New Dialogs(If(sign, Dialogs.Sign(), Dialogs.Cancel()))
            frm.cmbTo.Text = "02 외과"
            frm.txtRequest.Text = "전과 요청"
            frm.btnSave.PerformClick()
            Assert.Equal(message, boxes.Last)
            If sign Then
                Dim key = Scalar("SELECT bsh_reqsign FROM bsh WHERE bsh_chart = '12345' AND bsh_ymd = '20261215'")
                ' The request and input signature columns must hold the same key, which links the
                ' transfer to its stored signature.
                Assert.Equal(key, Scalar("SELECT bsh_insign FROM bsh WHERE bsh_chart = '12345' AND bsh_ymd = '20261215'"))
                Assert.Equal("2026120000000001", key)
                ' LENGTH(es_sign) > 0 becomes 1 when a signature image was stored.
                Assert.Equal("Transfer|admin|1", Scalar("SELECT CONCAT_WS('|', es_program, es_user, LENGTH(es_sign) > 0) FROM emrsign2026 WHERE es_auto = 1"))
                Assert.NotNull(New PrintTransfer().Get_EMRSign(key))
            Else
                ' Cancelling the signature must leave no transfer row at all.
                Assert.Equal("0", Scalar("SELECT COUNT(*) FROM bsh WHERE bsh_chart = '12345' AND bsh_ymd = '20261215'"))
            End If
        End Using
    End Sub

    <Theory>
    <InlineData("", DialogResult.Yes, "폼지를 출력하시겠습니까?")>
    <InlineData("10009", DialogResult.No, "저장후 출력하시겠습니까?")>
    Public Sub Print_prints_the_note_or_the_blank_form(chart As String, answer As DialogResult, message As String)
        ' The blank-form case answers Yes to printing the form; the loaded-transfer case answers
        ' No to save-then-print.
        Using frm = Open("request", "02", "20261005"), boxes As New MessageBoxes(answer)
            If chart <> "" Then
                frm.sprList0.ActiveSheetIndex = 1
                Click(frm.sprList0, 0, 1)
            End If
            frm.btnPrint.PerformClick()
            Assert.Equal({message}, boxes.Texts)
            Assert.Equal("환자를 선택해주세요.", frm.lblInfo.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(11, 26, 1)>
    <InlineData(12, 1, 2)>
    <InlineData(1, 53, 3)>
    Public Sub Print_pages_hold_11_request_and_26_reply_lines(requests As Integer, replys As Integer, pages As Integer)
        TestDb.Fresh()
        Dim lines = Function(n As Integer) String.Join(vbLf, Enumerable.Range(1, n).Select(Function(i) "line " & i))
        ' The generated text holds no quotes, so it can be placed straight into the SQL literal.
        My_EXECUTE("UPDATE bsh SET bsh_request = '" & lines(requests) & "', bsh_reply = '" & lines(replys) & "' WHERE bsh_chart = '10009' AND bsh_ymd = '20261005'")
        Dim auto = CLng(Scalar("SELECT bsh_auto FROM bsh WHERE bsh_chart = '10009' AND bsh_ymd = '20261005'"))
        ' The counts fit 11 request and 26 reply lines per page: 11 and 26 give 1 page, 12
        ' requests give 2, and 53 replies give 3 (26, 26, 1).
        Assert.Equal(pages, New PrintTransfer().GetBitmapList(auto).Count)
    End Sub

    Private Sub My_EXECUTE(sql As String)
        ' Runs the statement on the common module's shared connection and database directory.
        pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, sql, pelnodexModCommon.modCommon.WSREC.DBDir)
    End Sub

End Class
