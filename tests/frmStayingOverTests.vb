Imports System.Reflection
Imports fentaDex
Imports Xunit

''' <summary>
''' Drives the leave-entry form through its buttons, fields and dialogs against the test database.
''' It then checks what the form shows and what it writes: the leave row in stayoverlist and the
''' order-table rows whose chojae field changes for nights away. Open starts the form from a program
''' argument list made of the form name, a chart and two days. SetLeave fills in a leave's kind and
''' its start and end date-times, and Chojae reads that field for one chart and day. Tests that
''' check questions raised on opening instead start from TestDb.Fresh and call modStart.PrepareForm
''' inside an already open Dialogs scope, then Show the form.
''' </summary>
Public Class frmStayingOverTests

    ''' <summary>
    ''' The arguments go in as the program's start arguments: form name, chart, then two yyyyMMdd
    ''' days, and the tests expect the form to open on the last of these.
    ''' </summary>
    Private Function Open(ParamArray args() As String) As frmStayingOver
        Return TestDb.Open(Of frmStayingOver)(args)
    End Function

    ''' <summary>Clicks (CellClick) or double-clicks (CellDoubleClick) a row of a spread as the user would.</summary>
    Private Shared Sub ClickRow(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal eventName As String, ByVal row As Integer)
        ' Every click lands on column 1 of the given row, so callers only choose the row.
        Grid.RaiseCell(spread, eventName, row, 1)
    End Sub

    ''' <summary>
    ''' Expects yyyy-MM-dd HH:mm:ss text. Left takes the ten date characters, and Mid from position
    ''' 12 skips the space, leaving HH:mm:ss for the time field. Only the chosen kind's box is
    ''' checked; the other box is not cleared.
    ''' </summary>
    Private Shared Sub SetLeave(ByVal frm As frmStayingOver, ByVal overnight As Boolean, ByVal sYmdHms As String, ByVal eYmdHms As String)
        If overnight Then frm.chk_Stayout.Checked = True Else frm.chk_Goout.Checked = True
        frm.dt_SYmd.Value = CDate(Left(sYmdHms, 10))
        frm.dt_STime.Text = Mid(sYmdHms, 12)
        frm.dt_EYmd.Value = CDate(Left(eYmdHms, 10))
        frm.dt_ETime.Text = Mid(eYmdHms, 12)
    End Sub

    ''' <summary>On fresh sample data, saves a new overnight leave of chart 12345 from the start; returns the messages.</summary>
    Private Function SaveNewOvernight(ByVal sYmdHms As String, ByVal eYmdHms As String) As List(Of String)
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes()
            SetLeave(frm, True, sYmdHms, eYmdHms)
            frm.btn_mSave.PerformClick()
            ' The texts are read before the Using block disposes the form and the message-box
            ' scope.
            Return boxes.Texts
        End Using
    End Function

    Private Shared Function Chojae(ByVal table As String, ByVal chart As String, ByVal ymd As String) As String
        ' Tables under the jinryo1 schema use jr_ columns; the detail table uses dd_ columns.
        Dim prefix = If(table.StartsWith("jinryo1."), "jr", "dd")
        ' Values are sorted so that several rows compare the same way on every run; for example,
        ' rows holding 7 and 1 give "1,7". GROUP_CONCAT over no rows yields NULL, which IFNULL
        ' turns into "-".
        Return TestDb.Scalar($"SELECT IFNULL(GROUP_CONCAT({prefix}_chojae ORDER BY {prefix}_chojae), '-') FROM {table} WHERE {prefix}_chart = '{chart}' AND {prefix}_ymd = '{ymd}'")
    End Function

    ' ---- 1. Open for a patient and date ----

    <Fact>
    Public Sub Opening_a_date_without_a_leave_starts_a_new_outing_and_lists_the_patients_leaves()
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215")
            Assert.Equal("박민호", frm.txt_suName.Text)
            Assert.Equal("남/66", frm.txt_age.Text)
            Assert.Equal("102/0201/02", frm.txt_bySill.Text)
            Assert.True(frm.chk_Goout.Checked)
            Assert.Equal("2026-12-15", frm.dt_SYmd.Text)
            ' 9999-12-31 is the not-returned placeholder, and a save stores it as 99991231.
            Assert.Equal("9999-12-31", frm.dt_RYmd.Text)
            Assert.Equal("박지훈", frm.com_Doctor.Text)
            Assert.Equal(1, frm.spr_StayingOver.ActiveSheet.RowCount)
            Assert.Equal("4", frm.spr_StayingOver.ActiveSheet.Cells(0, 8).Text)
        End Using
    End Sub

    ''' <summary>
    ''' Answering 확인 loads the existing outing with its start time and reason. 새로작성 starts a blank
    ''' outing whose time is not fixed, so an empty sTime skips that check.
    ''' </summary>
    <Theory>
    <InlineData("확인", "13:00:00", "개인 용무(은행, 관공서)")>
    <InlineData("새로작성", "", "")>
    Public Sub An_existing_outing_on_the_date_is_shown_or_replaced_by_a_new_one(answer As String, sTime As String, reason As String)
        TestDb.Fresh()
        Using dialogs As New Dialogs(Dialogs.Press(answer))
            ' PrepareForm and Show are used instead of Open so that the question, asked while the
            ' form opens, is caught by the Dialogs scope created just before.
            Using frm = CType(modStart.PrepareForm({"frmStayingOver", "10001", "20261120", "20261210"}), frmStayingOver)
                frm.Show()
                Assert.Equal({"2026-12-10에 작성된 외출기록이 있습니다.!!" & vbCrLf & "작성된 외출기록을 확인하시겠습니까?"}, dialogs.Texts)
                If sTime <> "" Then Assert.Equal(sTime, frm.dt_STime.Text)
                Assert.Equal(reason, frm.txt_Reason.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub An_overnight_leave_covering_the_date_opens_without_a_question()
        TestDb.Fresh()
        Using dialogs As New Dialogs(), frm = CType(modStart.PrepareForm({"frmStayingOver", "10002", "20261201", "20261215"}), frmStayingOver)
            frm.Show()
            Assert.Empty(dialogs.Texts)
            Assert.True(frm.chk_Stayout.Checked)
            ' The leave's start and end days lie on either side of the opening day, so no question
            ' is asked and the overnight option is set.
            Assert.Equal("2026-12-13", frm.dt_SYmd.Text)
            Assert.Equal("2026-12-16", frm.dt_EYmd.Text)
            Assert.Equal(2, frm.spr_StayingOver.ActiveSheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub A_chart_without_an_admission_on_the_date_does_not_open()
        TestDb.Fresh()
        ' The chart has no admission for the day given, so PrepareForm returns Nothing and there
        ' is no form to dispose.
        Assert.Null(modStart.PrepareForm({"frmStayingOver", "10001", "20261120", "20261101"}))
    End Sub

    <Fact>
    Public Sub Clicking_a_listed_leave_opens_it()
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215")
            ' Column 8 of the second row is read before the click so the test knows which listed
            ' leave it is opening.
            Assert.Equal("2", frm.spr_StayingOver.ActiveSheet.Cells(1, 8).Text)
            ClickRow(frm.spr_StayingOver, "CellClick", 1)
            Assert.True(frm.chk_Goout.Checked)
            Assert.Equal("2026-12-05", frm.dt_SYmd.Text)
            Assert.Equal("가족 행사 참석", frm.txt_Reason.Text)
        End Using
    End Sub

    ' ---- 2. Save an outing or an overnight leave ----

    <Fact>
    Public Sub Saving_an_outing_writes_its_row_and_closes()
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes()
            SetLeave(frm, False, "2026-12-15 10:00:00", "2026-12-15 15:00:00")
            frm.com_GuardianName.Text = "박서연"
            frm.com_Relation.Text = "딸"
            frm.txt_Reason.Text = "은행 업무"
            frm.btn_mSave.PerformClick()
            Assert.Empty(boxes.Texts)
            ' A save that shows no message disposes the form.
            Assert.True(frm.IsDisposed)
        End Using
        ' Dates and times are stored as yyyyMMdd and HHmmss without separators. An outing has
        ' sol_index 0 and sol_check 0, the return day holds the placeholder, and sol_bscode is the
        ' room text 102/0201/02 with its slashes removed.
        Assert.Equal("0|0|20261215|100000|20261215|150000|99991231|박서연|딸|은행 업무|박지훈|admin|102020102",
                     TestDb.Scalar("SELECT CONCAT_WS('|', sol_index, sol_check, sol_symd, sol_stime, sol_eymd, sol_etime, sol_rymd, sol_guardianname, sol_relation, sol_reason, sol_doctor, sol_inuser, sol_bscode) FROM stayoverlist WHERE sol_chart = '12345' AND sol_symd = '20261215'"))
        ' An outing leaves the day's field at 1, the same value that dropped nights go back to,
        ' rather than 7.
        Assert.Equal("1", Chojae("jinryo1.jr202612", "12345", "20261215"))
    End Sub

    <Fact>
    Public Sub Saving_an_overnight_leave_marks_its_nights_in_the_order_tables()
        ' The minute is taken before and after the save so the new order row's jr_time still
        ' matches if the clock crosses a minute boundary during the save.
        Dim before = Format(Now, "HHmm")
        ' Two days and one hour is over 24 hours and under a week, so no question is asked.
        Assert.Empty(SaveNewOvernight("2026-12-15 10:00:00", "2026-12-17 11:00:00"))
        Dim after = Format(Now, "HHmm")
        ' An overnight leave gets sol_index 1, where an outing gets 0.
        Assert.Equal("1|0", TestDb.Scalar("SELECT CONCAT_WS('|', sol_index, sol_check) FROM stayoverlist WHERE sol_chart = '12345' AND sol_symd = '20261215'"))
        ' the order row of the 15th is marked; the 16th gets a new order row and detail row; the return day is not a night away
        Assert.Equal("7", Chojae("jinryo1.jr202612", "12345", "20261215"))
        Assert.Equal("7", Chojae("jinryo1.jr202612", "12345", "20261216"))
        Assert.Equal("-", Chojae("jinryo1.jr202612", "12345", "20261217"))
        Assert.Equal("7", Chojae("d00013000", "12345", "20261216"))
        Assert.Equal("1|03|03|박민호|남|66", TestDb.Scalar("SELECT CONCAT_WS('|', jr_saup, jr_jinchal, jr_kwamok, jr_suname, jr_sex, jr_age) FROM jinryo1.jr202612 WHERE jr_chart = '12345' AND jr_ymd = '20261216'"))
        Assert.Contains(TestDb.Scalar("SELECT jr_time FROM jinryo1.jr202612 WHERE jr_chart = '12345' AND jr_ymd = '20261216'"), {before, after})
    End Sub

    <Fact>
    Public Sub A_leave_in_a_month_without_order_tables_creates_them()
        ' Starting on a month's last day, the leave's two nights fall into two monthly tables, and
        ' the next month's table has to exist before its night can be marked.
        SaveNewOvernight("2026-12-31 10:00:00", "2027-01-02 11:00:00")
        Assert.Equal("7", Chojae("jinryo1.jr202612", "12345", "20261231"))
        Assert.Equal("7", Chojae("jinryo1.jr202701", "12345", "20270101"))
    End Sub

    <Fact>
    Public Sub Moving_an_overnight_leave_resets_the_dropped_nights()
        SaveNewOvernight("2026-12-15 10:00:00", "2026-12-18 10:00:00")
        ' The leave covers the opening day, so it loads without a question and only a MessageBoxes
        ' scope is needed.
        Using boxes As New MessageBoxes(), frm = CType(modStart.PrepareForm({"frmStayingOver", "12345", "20261205", "20261216"}), frmStayingOver)
            frm.Show()
            ' Shrinks three nights to one: the first and last nights are dropped and only the
            ' middle one stays marked.
            frm.dt_SYmd.Value = #2026-12-16#
            frm.dt_EYmd.Value = #2026-12-17#
            frm.btn_mSave.PerformClick()
            Assert.Empty(boxes.Texts)
        End Using
        ' The sol_symd filter leaves out the chart's sample leave, so only the saved leave is
        ' read.
        Assert.Equal("20261216|20261217", TestDb.Scalar("SELECT CONCAT_WS('|', sol_symd, sol_eymd) FROM stayoverlist WHERE sol_chart = '12345' AND sol_index = '1' AND sol_symd > '20261210'"))
        Assert.Equal("1", Chojae("jinryo1.jr202612", "12345", "20261215"))
        Assert.Equal("7", Chojae("jinryo1.jr202612", "12345", "20261216"))
        Assert.Equal("1", Chojae("jinryo1.jr202612", "12345", "20261217"))
        ' The dropped night's detail row is reset as well as its order row.
        Assert.Equal("1", Chojae("d00013000", "12345", "20261217"))
    End Sub

    ''' <summary>
    ''' Each case breaks one rule. They are: start after end, a return before the leave, an
    ''' overnight leave within one day, an outing of exactly 24 hours (refused, so an outing must be
    ''' under 24 hours), and a return day a month after the end.
    ''' </summary>
    <Theory>
    <InlineData(False, "2026-12-16 10:00:00", "2026-12-15 15:00:00", "", "외출/외박시작일자가 종료일자보다 큽니다.!!")>
    <InlineData(False, "2026-12-15 10:00:00", "2026-12-15 15:00:00", "2026-12-14", "외출/외박일자가 귀원일자보다 큽니다.!!")>
    <InlineData(True, "2026-12-15 10:00:00", "2026-12-15 23:00:00", "", "외박은 동일한 일자로 등록할 수 없습니다.!!")>
    <InlineData(False, "2026-12-15 10:00:00", "2026-12-16 10:00:00", "", "외출인경우 기간이 24시간 미만이어야합니다.!!")>
    <InlineData(True, "2026-12-15 10:00:00", "2026-12-17 10:00:00", "2027-01-16", " 귀원일자를 잘 못 입력하였습니다.!!")>
    Public Sub Save_refuses_wrong_dates(overnight As Boolean, start As String, [end] As String, returnYmd As String, message As String)
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes()
            SetLeave(frm, overnight, start, [end])
            If returnYmd <> "" Then frm.dt_RYmd.Value = CDate(returnYmd)
            frm.btn_mSave.PerformClick()
            Assert.Equal({message}, boxes.Texts)
            ' A refused save shows only its message and keeps the form open.
            Assert.False(frm.IsDisposed)
        End Using
        ' A count of one means only the chart's sample leave exists, so nothing was written.
        Assert.Equal("1", TestDb.Scalar("SELECT COUNT(*) FROM stayoverlist WHERE sol_chart = '12345'"))
    End Sub

    ''' <summary>
    ''' From 10:00 to 09:00 the next day is 23 hours, so the form asks; Yes saves a second row and
    ''' No writes nothing. From 10:00 to 10:00 eight days later is over a week, and answering No
    ''' writes nothing.
    ''' </summary>
    <Theory>
    <InlineData("2026-12-16 09:00:00", "외박 시간이 24시간미만입니다. 그래도 계속 하시겠습니까?", "Yes", "2")>
    <InlineData("2026-12-16 09:00:00", "외박 시간이 24시간미만입니다. 그래도 계속 하시겠습니까?", "No", "1")>
    <InlineData("2026-12-23 10:00:00", " 외박기간이 일주일을 초과합니다.!!" & vbCrLf & " 그래도 계속 하시겠습니까?", "No", "1")>
    Public Sub Save_asks_about_a_short_or_long_overnight_leave(endText As String, question As String, answer As String, rows As String)
        ' The answer text is parsed into the DialogResult the scope gives back to each message
        ' box.
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes([Enum].Parse(GetType(DialogResult), answer))
            SetLeave(frm, True, "2026-12-15 10:00:00", endText)
            frm.btn_mSave.PerformClick()
            Assert.Equal({question}, boxes.Texts)
        End Using
        Assert.Equal(rows, TestDb.Scalar("SELECT COUNT(*) FROM stayoverlist WHERE sol_chart = '12345'"))
    End Sub

    <Fact>
    Public Sub A_second_outing_on_the_same_day_is_saved_again_under_its_own_row()
        Using dialogs As New Dialogs(Dialogs.Press("새로작성")), boxes As New MessageBoxes(), frm = Open("frmStayingOver", "10001", "20261120", "20261210")
            SetLeave(frm, False, "2026-12-10 18:00:00", "2026-12-10 20:00:00")
            ' Printing saves the new outing first, so the save that follows must update that row,
            ' because only two rows are expected for the day.
            frm.btnPrint.PerformClick()
            frm.btn_mSave.PerformClick()
        End Using
        ' Ordered by sol_auto, the existing 13:00 outing comes first with sol_check 1, followed by
        ' the new 18:00 outing with 0.
        Assert.Equal("130000|1;180000|0", TestDb.Scalar("SELECT GROUP_CONCAT(CONCAT_WS('|', sol_stime, sol_check) ORDER BY sol_auto SEPARATOR ';') FROM stayoverlist WHERE sol_chart = '10001' AND sol_symd = '20261210'"))
    End Sub

    <Fact>
    Public Sub Cancel_starts_a_new_leave_for_the_same_patient()
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215"), boxes As New MessageBoxes()
            ' Cancel keeps the patient but drops the opened leave, so the return day goes back to
            ' the placeholder and the save inserts a new row.
            frm.btnCancel.PerformClick()
            Assert.Equal("9999-12-31", frm.dt_RYmd.Text)
            SetLeave(frm, False, "2026-12-15 10:00:00", "2026-12-15 15:00:00")
            frm.btn_mSave.PerformClick()
        End Using
        ' The opened leave (sol_auto 3) keeps its own start day, which shows the save did not edit
        ' it.
        Assert.Equal("20261213", TestDb.Scalar("SELECT sol_symd FROM stayoverlist WHERE sol_auto = 3"))
        Assert.Equal("0|이순자|101010201", TestDb.Scalar("SELECT CONCAT_WS('|', sol_index, sol_suname, sol_bscode) FROM stayoverlist WHERE sol_chart = '10002' AND sol_symd = '20261215'"))
    End Sub

    ' ---- 3. Return or discharge ----

    <Theory>
    <InlineData(False, "1")>
    <InlineData(True, "2")>
    Public Sub A_return_date_marks_the_leave_returned_or_discharged(discharged As Boolean, check As String)
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215"), boxes As New MessageBoxes()
            Assert.Equal("02", frm.com_Doctor.SelectedValue)
            If discharged Then frm.chk퇴원.Checked = True Else frm.chk귀원.Checked = True
            frm.dt_RYmd.Value = #2026-12-15#
            frm.dt_RTime.Text = "16:00:00"
            frm.btn_mSave.PerformClick()
            Assert.Empty(boxes.Texts)
        End Using
        ' 귀원 gives sol_check 1 and 퇴원 gives 2; sol_doctor holds the doctor's name, not the code 02
        ' that was preselected.
        Assert.Equal(check & "|20261215|160000|이민호", TestDb.Scalar("SELECT CONCAT_WS('|', sol_check, sol_rymd, sol_rtime, sol_doctor) FROM stayoverlist WHERE sol_auto = 3"))
    End Sub

    <Fact>
    Public Sub Today_sets_the_return_date_and_reset_takes_it_back_to_not_returned()
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215")
            ' The Today button is found by its text among the date picker's child controls.
            frm.dt_RYmd.Controls.OfType(Of Button)().First(Function(b) b.Text = "Today").PerformClick()
            Assert.Equal(Format(Now, "yyyy-MM-dd"), frm.dt_RYmd.Text)
            frm.btnRReset.PerformClick()
            Assert.Equal("9999-12-31", frm.dt_RYmd.Text)
        End Using
    End Sub

    ' ---- 4. Delete ----

    <Theory>
    <InlineData("Yes", "0", "1")>
    <InlineData("No", "1", "7")>
    Public Sub Delete_asks_then_removes_the_leave_and_resets_its_nights(answer As String, rows As String, night As String)
        SaveNewOvernight("2026-12-15 10:00:00", "2026-12-17 10:00:00")
        ' The saved leave covers its start day, so the form opens on it without a question and
        ' Delete acts on that leave.
        Using boxes As New MessageBoxes([Enum].Parse(GetType(DialogResult), answer)), frm = CType(modStart.PrepareForm({"frmStayingOver", "12345", "20261205", "20261215"}), frmStayingOver)
            frm.Show()
            frm.btn_mDelete.PerformClick()
            Assert.Equal({"박민호님의 2026년 12월 15일의 외출/외박기록을 삭제 하시겠습니까?"}, boxes.Texts)
            Assert.Equal(answer = "Yes", frm.IsDisposed)
        End Using
        Assert.Equal(rows, TestDb.Scalar("SELECT COUNT(*) FROM stayoverlist WHERE sol_chart = '12345' AND sol_symd = '20261215'"))
        ' After Yes, every night of the leave is back at 1 in both the order table and the detail
        ' table; after No, the nights keep 7.
        Assert.Equal(night, Chojae("jinryo1.jr202612", "12345", "20261215"))
        Assert.Equal(night, Chojae("jinryo1.jr202612", "12345", "20261216"))
        Assert.Equal(night, Chojae("d00013000", "12345", "20261216"))
    End Sub

    ' ---- 5. Signatures ----

    <Theory>
    <InlineData("btn_PatSign", "pic_PatSign")>
    <InlineData("btn_GuardSign", "pic_GuardSign")>
    <InlineData("btn_DoctorSign", "pic_DoctorSign")>
    <InlineData("btn_NurseSign", "pic_NurseSign")>
    <InlineData("btn_ChargeSign", "pic_ChargeSign")>
    Public Sub Each_sign_button_takes_a_signature_from_the_pad_and_its_reset_clears_it(button As String, picture As String)
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), dialogs As New Dialogs(Dialogs.Sign())
            ' Finds controls by name with GetProperty, because VB exposes WithEvents controls as
            ' properties; NonPublic is included in case they are not public.
            Dim member = Function(name As String) GetType(frmStayingOver).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm)
            Dim pic = CType(member(picture), PictureBox)
            CType(member(button), DevComponents.DotNetBar.ButtonX).PerformClick()
            Assert.NotNull(pic.Image)
            ' Each sign button has a matching reset button whose name adds a _Reset suffix.
            CType(member(button & "_Reset"), DevComponents.DotNetBar.ButtonX).PerformClick()
            Assert.Null(pic.Image)
        End Using
    End Sub

    <Fact>
    Public Sub Signatures_are_saved_and_shown_again()
        ' The two Sign handlers answer the pad for the patient and the guardian; the doctor, nurse
        ' and charge buttons use stored signatures.
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes(), dialogs As New Dialogs(Dialogs.Sign(), Dialogs.Sign())
            frm.btn_PatSign.PerformClick()
            frm.btn_GuardSign.PerformClick()
            frm.com_Doctor.SelectedIndex = 0                 ' 01 김철수, who has a stored signature
            frm.btnCallDocSign.PerformClick()
            frm.btnNsUserSign.PerformClick()                 ' admin's stored signature
            frm.btnChargeUserSign.PerformClick()
            frm.btn_mSave.PerformClick()
        End Using
        ' Each IS NOT NULL gives 1, so five 1s mean all five signature columns were written.
        Assert.Equal("1|1|1|1|1", TestDb.Scalar("SELECT CONCAT_WS('|', sol_patsign IS NOT NULL, sol_guardsign IS NOT NULL, sol_doctorsign IS NOT NULL, sol_nursesign IS NOT NULL, sol_damdangsign IS NOT NULL) FROM stayoverlist WHERE sol_chart = '12345' AND sol_symd = '20261215'"))
        ' The saved outing is on the opening day, so the question is answered 확인 to load it
        ' together with its signatures.
        Using dialogs As New Dialogs(Dialogs.Press("확인")), frm = CType(modStart.PrepareForm({"frmStayingOver", "12345", "20261205", "20261215"}), frmStayingOver)
            Assert.NotNull(frm.pic_PatSign.Image)
            Assert.NotNull(frm.pic_GuardSign.Image)
            Assert.Equal(60, frm.pic_DoctorSign.Image.Width)
            Assert.NotNull(frm.pic_NurseSign.Image)
            Assert.NotNull(frm.pic_ChargeSign.Image)
        End Using
    End Sub

    ' ---- 6. Reason phrases ----

    <Fact>
    Public Sub A_picked_phrase_is_added_to_the_reason()
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), dialogs As New Dialogs(Dialogs.Pick())
            frm.txt_Reason.Text = "보호자 동반"
            frm.btn_Seek.PerformClick()
            ' The picked phrase goes on a new line after the existing text. Removing carriage
            ' returns lets the check pass whether the form joins lines with CRLF or with LF.
            Assert.Equal("보호자 동반" & vbLf & "가족 행사 참석", frm.txt_Reason.Text.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Public Sub The_reason_is_registered_as_a_phrase()
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes()
            frm.txt_Reason.Text = "병원 외 진료"
            frm.btn_SoAdd.PerformClick()
            Assert.Equal({"상용구로 등록되었습니다."}, boxes.Texts)
        End Using
        Assert.Equal("병원 외 진료", TestDb.Scalar("SELECT so_myung FROM so WHERE so_gubun = 'C' AND so_code = '04'"))
    End Sub

    ' ---- 7. Print the leave form ----

    <Fact>
    Public Sub Print_saves_the_leave_first_and_prints_its_form()
        Using frm = Open("frmStayingOver", "12345", "20261205", "20261215"), boxes As New MessageBoxes()
            SetLeave(frm, False, "2026-12-15 10:00:00", "2026-12-15 15:00:00")
            frm.txt_Reason.Text = "은행 업무"
            Dim since = Now.AddSeconds(-1)
            ' The print button asks first, then saves the leave and leaves the form open.
            frm.btnPrint.PerformClick()
            Assert.Equal({"출력하시겠습니까?"}, boxes.Texts)
            Assert.False(frm.IsDisposed)
            ' The leave form's text is drawn as outlines: the PDF holds no text to compare, only a page.
            Assert.NotEqual("", Printed.PdfText(since))
        End Using
        ' Exactly one row shows that printing saved the leave once.
        Assert.Equal("1", TestDb.Scalar("SELECT COUNT(*) FROM stayoverlist WHERE sol_chart = '12345' AND sol_symd = '20261215'"))
    End Sub

    <Fact>
    Public Sub The_patients_list_is_printed_and_saved_as_Excel()
        ' This export gets a full .xls name, unlike the list form's test.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "stayover-patient-test.xls")
        IO.File.Delete(file)
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215"), boxes As New MessageBoxes() With {.FileName = file}
            Dim since = Now.AddSeconds(-1)
            frm.btn_mPrint.PerformClick()
            Dim text = Printed.PdfText(since)
            Assert.All({"환자별 외출/외박 리스트", "수진자명 : 이순자", "2026-12-13 10:00:00"}, Sub(part) Assert.Contains(part, text))
            frm.btn_mExcel.PerformClick()
        End Using
        Using stream = IO.File.OpenRead(file)
            Dim sheet = NPOI.SS.UserModel.WorkbookFactory.Create(stream).GetSheetAt(0)
            ' A zero-based LastRowNum of 2 means a header row plus the patient's two leaves;
            ' column 4 holds the start date and time.
            Assert.Equal(2, sheet.LastRowNum)
            Assert.Equal("2026-12-13 10:00:00", sheet.GetRow(1).GetCell(4).ToString())
        End Using
    End Sub

    ' ---- 8. Past values in the drop-downs ----

    <Fact>
    Public Sub Guardian_relation_and_phone_lists_offer_past_values()
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215")
            ' Each list is filled from the patient's past leaves when its OnDropDown is raised.
            Raise(frm.com_GuardianName, "OnDropDown")
            Raise(frm.com_Relation, "OnDropDown")
            Raise(frm.com_Htel, "OnDropDown")
            Raise(frm.com_Stel, "OnDropDown")
            Assert.Equal({"김지은"}, frm.com_GuardianName.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            ' Relation values are sorted because their order in the list is not fixed.
            Assert.Equal({"딸", "아들"}, frm.com_Relation.Items.Cast(Of Object).Select(Function(o) o.ToString()).OrderBy(Function(x) x))
            Assert.Equal({"02-234-5678"}, frm.com_Htel.Items.Cast(Of Object).Select(Function(o) o.ToString()))
            Assert.Equal({"010-3333-4444"}, frm.com_Stel.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        End Using
    End Sub

    ' ---- The list opens a leave ----

    <Fact>
    Public Sub The_list_opens_a_leave_with_its_user_who_is_written_on_save()
        TestDb.Fresh()
        ' Runs when the list opens the leave form. It records the chart shown, so the test can
        ' check which patient opened, then changes the reason and saves.
        Dim edit As Action(Of Form, Dialogs) = Sub(f, d)
                                                   Dim leave = CType(f, frmStayingOver)
                                                   d.Texts.Add(leave.txt_chart.Text)
                                                   leave.txt_Reason.Text = "성탄절 귀가"
                                                   leave.btn_mSave.PerformClick()
                                               End Sub
        Using list = CType(modStart.PrepareForm({"frmStayingOverList"}), frmStayingOverList), boxes As New MessageBoxes(), dialogs As New Dialogs(edit)
            list.Show()
            ' Starting the period on the day chart 10002's overnight leave begins puts that leave
            ' in row 0, as the recorded chart confirms.
            list.dt_sYmd.Text = "2026-12-13"
            list.btn_mSearch.PerformClick()
            ClickRow(list.spr_StayingOver, "CellDoubleClick", 0)
            Assert.Equal({"10002"}, dialogs.Texts)
        End Using
        ' The save writes the user admin to sol_upuser on the existing leave (sol_auto 3) instead
        ' of adding a row.
        Assert.Equal("성탄절 귀가|admin", TestDb.Scalar("SELECT CONCAT_WS('|', sol_reason, sol_upuser) FROM stayoverlist WHERE sol_auto = 3"))
    End Sub

End Class
