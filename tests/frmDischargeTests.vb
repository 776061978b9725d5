Imports fentaDex
Imports pelnodexModCommon.modCommon
Imports Xunit

Public Class frmDischargeTests

    ''' <summary>
    ''' Only the end of the booking confirmation is fixed. The text before it carries the name,
    ''' chart, admission date and chosen date, so tests match it with EndsWith.
    ''' </summary>
    Private Const Confirm As String = "으로 퇴원예약하시겠습니까?"
    ''' <summary>
    ''' This and MealWarning are the first lines of the two questions asked when rows dated after
    ''' the discharge date exist. Book_stops_when_orders_or_meals_after_the_date_are_declined
    ''' compares only the first line of each text, so later lines may vary.
    ''' </summary>
    Private Const OrderWarning As String = "퇴원일자 이후의 오더가 있습니다."
    Private Const MealWarning As String = "퇴원일자 이후의 식이가 있습니다."

    ''' <summary>
    ''' Opens the form as the start does; today is 20261215.
    ''' </summary>
    Private Function Open(chart As String, ibymd As String, flag As String) As frmDischarge
        ' PrepareForm takes the form name, chart, admission date, flag and today's date in that
        ' order. For an unknown stay it returns Nothing (see the 99999 case), so the Show here
        ' only suits charts in the sample data.
        Dim frm = CType(modStart.PrepareForm({"frmDischarge", chart, ibymd, flag, "20261215"}), frmDischarge)
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Runs one job from a fresh form and returns the message texts.
    ''' </summary>
    Private Function Save(chart As String, ibymd As String, flag As String, ParamArray answers() As DialogResult) As List(Of String)
        ' Each message box the click raises gets the next entry of answers. Returning inside Using
        ' still disposes the form, so every call starts from a fresh form and a later Save sees
        ' only what the database kept.
        Using frm = Open(chart, ibymd, flag), boxes As New MessageBoxes(answers)
            frm.btn_mSave.PerformClick()
            Return boxes.Texts
        End Using
    End Function

    Private Function Rows(sql As String) As Integer
        ' Scalar results are compared as strings elsewhere, so counts are converted here for
        ' comparison with integers.
        Return CInt(TestDb.Scalar(sql))
    End Function

    <Fact>
    Public Sub Open_fills_the_header_and_shows_today_or_the_discharge_in_progress()
        TestDb.Fresh()
        ' With flag 1 and no jsd row, the date picker shows today's date from the start arguments
        ' and the in-progress label stays hidden.
        Using frm = Open("10002", "20261201", "1")
            Assert.Equal("이순자", frm.txt_suName.Text)
            Assert.Equal(New Date(2026, 12, 1), frm.dt_ibYmd.Value)
            Assert.Equal("101", Microsoft.VisualBasic.Left(frm.txt_bySill.Text, 3))
            Assert.Equal("02", frm.com_Jinchal.SelectedValue)
            Assert.Equal(New Date(2026, 12, 15), frm.dt_TYmd.Value.Date)
            Assert.False(frm.LabelX7.Visible)
        End Using
        ' A jsd row with jsd_chk 12 makes the next opening show that row's date and time (1030 as
        ' 10:30) and the in-progress text, and disables the date picker.
        My_EXECUTE(myCon, "INSERT INTO jsd (jsd_ymd, jsd_gubun, jsd_chk, jsd_time, jsd_chart) VALUES ('20261218', '2', '12', '1030', '10002')", WSREC.DBDir)
        Using frm = Open("10002", "20261201", "2")
            Assert.Equal(New Date(2026, 12, 18), frm.dt_TYmd.Value.Date)
            Assert.Equal("10:30", frm.dt_TTime.Text)
            Assert.Equal("심사과에서 퇴원처리 진행중입니다.", frm.LabelX7.Text)
            Assert.False(frm.dt_TYmd.Enabled)
        End Using
        ' For a chart with no stay, no form is prepared at all.
        Assert.Null(modStart.PrepareForm({"frmDischarge", "99999", "20261120", "1", "20261215"}))
    End Sub

    <Fact>
    Public Sub Book_writes_jsd_11_the_log_the_admission_and_a_notice_to_the_ward()
        TestDb.Fresh()
        ' No answers are supplied, yet the row counts below show that the booking still goes ahead
        ' after the single confirmation.
        Dim texts = Save("10002", "20261201", "1")
        Assert.StartsWith("이순자(10002-입원일자:2026년 12월 01일)님을 2026년 12월 15일 ", Assert.Single(texts))
        Assert.EndsWith(Confirm, texts(0))
        ' jsd_jinchal is the doctor combo's value, which is 02 on opening. The flag 1 job writes
        ' jsd_chk 11.
        Assert.Equal(1, Rows("SELECT COUNT(*) FROM jsd WHERE jsd_chart = '10002' AND jsd_ymd = '20261215' AND jsd_gubun = '2' AND jsd_chk = '11' AND jsd_jinchal = '02' AND jsd_nai = '74'"))
        Assert.Equal(1, Rows("SELECT COUNT(*) FROM jsdlog WHERE jsdlog_kind = 'A' AND jsd_chart = '10002' AND jsd_chk = '11'"))
        ' Booking sets it_tedaegi to 1 and stores the chosen date in it_etc17. The ward step later
        ' raises it_tedaegi to 2 and completion raises it to 3.
        Assert.Equal("1 20261215", TestDb.Scalar("SELECT CONCAT(it_tedaegi, ' ', it_etc17) FROM it WHERE it_chart = '10002'"))
        ' The sample data fixes the count of three me rows for station 01 sharing this text start.
        Assert.Equal(3, Rows("SELECT COUNT(*) FROM me WHERE me_bon = '11' AND me_station = '01' AND me_neyong LIKE '이순자(10002)님이 2026년 12월 15일에 진료실에서%'"))
    End Sub

    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    Public Sub Book_stops_when_orders_or_meals_after_the_date_are_declined(yesBeforeNo As Integer)
        TestDb.Fresh()
        ' With yesBeforeNo 1 the answers are {No}, so the order warning is declined. With 2 they
        ' are {Yes, No}: orders are accepted and the meal warning is declined. Either way nothing
        ' reaches jsd.
        Dim answers = Enumerable.Repeat(DialogResult.Yes, yesBeforeNo - 1).Append(DialogResult.No).ToArray()
        Dim texts = Save("10001", "20261120", "1", answers)
        ' Only each text's first line is compared, cut at the line feed and trimmed of trailing
        ' blanks.
        Assert.Equal({OrderWarning, MealWarning}.Take(yesBeforeNo), texts.Select(Function(t) t.Split(ControlChars.Lf)(0).TrimEnd()))
        Assert.Equal(0, Rows("SELECT COUNT(*) FROM jsd"))
    End Sub

    <Theory>
    <InlineData("jinryo1", "02", "1", "0", True)>
    <InlineData("jinryo1", "02", "1", "1", False)>
    <InlineData("jinryo1", "02", "2", "0", False)>
    <InlineData("mis1", "81", "1", "0", True)>
    <InlineData("mis1", "02", "1", "0", False)>
    Public Sub Orders_count_in_next_months_table_of_the_doctors_order_database(db As String, doctor As String, weibgu As String, dc As String, warns As Boolean)
        TestDb.Fresh()
        ' CREATE TABLE LIKE copies only the structure, so the month table after the 20261215 date
        ' starts empty until the one row below. Doctor 02 is looked up in jinryo1 and doctor 81 in
        ' mis1. The row counts only with jr_weibgu 1 and jr_dc 0.
        My_EXECUTE(myCon, $"CREATE TABLE {db}.jr202701 LIKE fentadex.jinryo", WSREC.DBDir)
        My_EXECUTE(myCon, $"INSERT INTO {db}.jr202701 (jr_chart, jr_ymd, jr_weibgu, jr_dc) VALUES ('10002', '20270105', '{weibgu}', '{dc}')", WSREC.DBDir)
        ' One No answer stops the save at the order warning when it appears. Otherwise the first
        ' box is the plain confirmation, so StartsWith is False.
        Using frm = Open("10002", "20261201", "1"), boxes As New MessageBoxes(DialogResult.No)
            frm.com_Jinchal.SelectedValue = doctor
            frm.btn_mSave.PerformClick()
            Assert.Equal(warns, boxes.Texts(0).StartsWith(OrderWarning))
        End Using
    End Sub

    <Fact>
    Public Sub Book_rejects_a_date_before_admission()
        TestDb.Fresh()
        Using frm = Open("10002", "20261201", "1"), boxes As New MessageBoxes()
            ' 30 November falls before the 1 December admission date.
            frm.dt_TYmd.Value = New Date(2026, 11, 30)
            frm.btn_mSave.PerformClick()
            Assert.Equal("퇴원일자를 확인하세요.!!", boxes.Last)
            ' After the rejection the form stays open for correction.
            Assert.True(frm.Visible)
        End Using
        Assert.Equal(0, Rows("SELECT COUNT(*) FROM jsd"))
    End Sub

    <Theory>
    <InlineData("11", "이순자님 병동에서 퇴원처리 진행중입니다.!!")>
    <InlineData("12", "이순자님 심사과에서 퇴원처리 진행중입니다.!!")>
    <InlineData("13", "이순자님 퇴원처리 완료 되었습니다.!!")>
    Public Sub Book_of_a_discharge_in_progress_only_shows_its_state(chk As String, message As String)
        ' With any jsd row already present for the chart, flag 1 only reports that row's state. No
        ' second jsd row is added, it_tedaegi stays 0 and no me notice is written.
        TestDb.Fresh()
        My_EXECUTE(myCon, $"INSERT INTO jsd (jsd_ymd, jsd_gubun, jsd_chk, jsd_time, jsd_chart) VALUES ('20261215', '2', '{chk}', '1030', '10002')", WSREC.DBDir)
        Assert.Equal(message, Save("10002", "20261201", "1").Last)
        ' GROUP_CONCAT over the whole table returns only the seeded value, which shows no row was
        ' added.
        Assert.Equal(chk, TestDb.Scalar("SELECT GROUP_CONCAT(jsd_chk) FROM jsd"))
        Assert.Equal("0", TestDb.Scalar("SELECT it_tedaegi FROM it WHERE it_chart = '10002'"))
        Assert.Equal(0, Rows("SELECT COUNT(*) FROM me"))
    End Sub

    <Theory>
    <InlineData("Y", "20261215", "1 20261215", 1)>
    <InlineData("N", "99991231", "0 20261222", 0)>
    Public Sub Ward_moves_jsd_to_12_cuts_consults_and_with_setup153_ends_prn_orders_and_schedules_and_notifies(setup153 As String, orEymd As String, schedule As String, notices As Integer)
        ' Case Y: odr ends on the discharge date, schedule gets sc_end 1 with that date, and one
        ' me_bon 21 notice goes out. Case N: or_eymd stays 99991231, schedule keeps sc_end 0 and
        ' 20261222, and no notice goes out. In both cases consults end on the discharge date.
        TestDb.Fresh()
        ' Booking first leaves jsd_chk 11, which the flag 2 save then moves to 12.
        Save("10001", "20261120", "1")
        Dim before = WSREC.Setup153
        ' Setup153 is global. The Finally block restores it so that a failing assert cannot carry
        ' it into other tests.
        WSREC.Setup153 = setup153
        Try
            Save("10001", "20261120", "2")
        Finally
            WSREC.Setup153 = before
        End Try
        Assert.Equal("12", TestDb.Scalar("SELECT GROUP_CONCAT(jsd_chk) FROM jsd"))
        Assert.Equal(1, Rows("SELECT COUNT(*) FROM jsdlog WHERE jsdlog_kind = 'U' AND jsd_chk = '12'"))
        ' The ward step sets it_tedaegi to 2 and records its user, admin in tests, in it_incert.
        Assert.Equal("2 admin", TestDb.Scalar("SELECT CONCAT(it_tedaegi, ' ', it_incert) FROM it WHERE it_chart = '10001'"))
        Assert.Equal("20261215", TestDb.Scalar("SELECT con_endymd FROM consult WHERE con_chart = '10001'"))
        Assert.Equal(orEymd, TestDb.Scalar("SELECT or_eymd FROM odr WHERE or_chart = '10001'"))
        Assert.Equal(schedule, TestDb.Scalar("SELECT CONCAT(sc_end, ' ', sc_eymd) FROM schedule WHERE sc_chart = '10001'"))
        Assert.Equal(notices, Rows("SELECT COUNT(*) FROM me WHERE me_bon = '21' AND me_neyong LIKE '%병동에서 퇴원등록%'"))
    End Sub

    <Theory>
    <InlineData("2")>
    <InlineData("3")>
    Public Sub Ward_and_complete_need_an_open_billing_period(flag As String)
        TestDb.Fresh()
        Save("10002", "20261201", "1")
        ' Setting ch_gubun to 1 leaves no ich row that the form accepts as an open billing period.
        ' Both flag 2 and flag 3 then stop with the message and leave jsd_chk 11 and it_tedaegi 1.
        My_EXECUTE(myCon, "UPDATE ich SET ch_gubun = '1' WHERE ch_chart = '10002'", WSREC.DBDir)
        Assert.Equal("현재 입원중으로 등록된 청구관리내역이 없습니다.!!" & vbCrLf & vbCrLf & "입퇴원등록을 확인하세요.!!", Save("10002", "20261201", flag).Last)
        Assert.Equal("11", TestDb.Scalar("SELECT GROUP_CONCAT(jsd_chk) FROM jsd"))
        Assert.Equal("1", TestDb.Scalar("SELECT it_tedaegi FROM it WHERE it_chart = '10002'"))
    End Sub

    <Fact>
    Public Sub Complete_closes_the_billing_period_jsd_and_the_admission()
        TestDb.Fresh()
        Save("10002", "20261201", "1")
        Save("10002", "20261201", "2")
        ' The time is read after the ward step so completion can be checked against it. For
        ' example, a jsd_time of 1030 becomes ch_tetime 103000, while it_tetime stays 1030.
        Dim time = TestDb.Scalar("SELECT jsd_time FROM jsd")
        Assert.EndsWith("으로 퇴원 완료 처리 하시겠습니까?", Save("10002", "20261201", "3").Last)
        Assert.Equal("13", TestDb.Scalar("SELECT GROUP_CONCAT(jsd_chk) FROM jsd"))
        Assert.Equal(1, Rows("SELECT COUNT(*) FROM jsdlog WHERE jsdlog_kind = 'U' AND jsd_chk = '13'"))
        Assert.Equal($"2 20261215 {time}00", TestDb.Scalar("SELECT CONCAT(ch_gubun, ' ', ch_endymd, ' ', ch_tetime) FROM ich WHERE ch_chart = '10002'"))
        Assert.Equal($"2 20261215 {time} 3 admin", TestDb.Scalar("SELECT CONCAT(it_gubun, ' ', it_teymd, ' ', it_tetime, ' ', it_tedaegi, ' ', it_upcert) FROM it WHERE it_chart = '10002'"))
    End Sub

    <Fact>
    Public Sub Ward_with_병동퇴원_goes_on_to_completion_without_asking_again()
        TestDb.Fresh()
        Save("10002", "20261201", "1")
        ' With this global on, the flag 2 save also runs completion: jsd_chk ends at 13, it_gubun
        ' is 2, it_tedaegi is 3 and ich is closed. No completion question is asked and no me_bon
        ' 21 notice is sent. Finally restores the flag.
        BaseListR.병동.병동퇴원 = True
        Dim texts As List(Of String)
        Try
            texts = Save("10002", "20261201", "2")
        Finally
            BaseListR.병동.병동퇴원 = False
        End Try
        Assert.DoesNotContain(texts, Function(t) t.Contains("퇴원 완료 처리"))
        Assert.Equal("13", TestDb.Scalar("SELECT GROUP_CONCAT(jsd_chk) FROM jsd"))
        Assert.Equal("2 3", TestDb.Scalar("SELECT CONCAT(it_gubun, ' ', it_tedaegi) FROM it WHERE it_chart = '10002'"))
        Assert.Equal("2", TestDb.Scalar("SELECT ch_gubun FROM ich WHERE ch_chart = '10002'"))
        Assert.Equal(0, Rows("SELECT COUNT(*) FROM me WHERE me_bon = '21'"))
    End Sub

End Class
