Imports fentaDex
Imports pelnodexModCommon
Imports Xunit

Public Class frmCovidNatlSupportTests

    ''' <summary>
    ''' After the form name come chart, admission date, a code and a start date; the register test
    ''' shows they land in ch_chart, ch_ibymd, ch_yuhyung and ch_startymd.
    ''' </summary>
    Private Function Open(ParamArray args() As String) As frmCovidNatlSupport
        Return TestDb.Open(Of frmCovidNatlSupport)(args)
    End Function

    ''' <summary>
    ''' Rows with ch_jabo '3' are the ones registering writes, so an unchanged count proves an
    ''' action inserted nothing.
    ''' </summary>
    Private Function CovidRows() As Integer
        Return CInt(TestDb.Scalar("SELECT COUNT(*) FROM ich WHERE ch_jabo = '3'"))
    End Function

    <Fact>
    Public Sub Opening_lists_the_support_periods_of_the_admission()
        ' Admission 10001 starts with one support period in the sample data, from 2026-11-25 under
        ' Z002.
        Using frm = Open("frmCovidNatlSupport", "10001", "20261120", "04", "20261215")
            Dim sheet = frm.sprList.ActiveSheet
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("2026-11-25", pelnodexModComSpread.modComSpread.CellX(sheet, 0, "시작일자").Value)
            Assert.Equal("Z002 코로나19 본인부담지원대상", pelnodexModComSpread.modComSpread.CellX(sheet, 0, "특정기호").Value)
            Assert.Equal("01", csCombo.get_SelectedValue(frm.cmbKwamok, 0))
            Assert.Equal("Z002", csCombo.get_SelectedValue(frm.cmbVCode, 0))
        End Using
    End Sub

    <Fact>
    Public Sub Opening_an_unknown_admission_gives_no_form_and_no_message()
        Using boxes As New MessageBoxes()
            Assert.Null(Open("frmCovidNatlSupport", "99999", "20261120", "04", "20261215"))
            Assert.Empty(boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Drop_down_reloads_the_subjects()
        Using frm = Open("frmCovidNatlSupport", "10001", "20261120", "04", "20261215")
            ' The row is inserted after opening, so "04 정신과" appearing proves OnDropDown reads the
            ' subjects again rather than keeping the list from opening.
            modCommon.My_EXECUTE(modCommon.myCon, "INSERT INTO kt (kt_code, kt_myung) VALUES ('1604', '정신과')", modCommon.WSREC.DBDir)
            ControlEvents.Raise(frm.cmbKwamok, "OnDropDown")
            Assert.Equal({"00 진료과", "01 내과", "02 외과", "03 신경과", "04 정신과", "80 한방내과"}, frm.cmbKwamok.Items.Cast(Of Object).Select(Function(x) x.ToString()))
        End Using
    End Sub

    ''' <summary>
    ''' A real end date is stored with ch_gubun 1; 9999-12-31 is stored as an empty ch_endymd with
    ''' ch_gubun 0.
    ''' </summary>
    <Theory>
    <InlineData("2026-12-15", "20261215", "1")>
    <InlineData("9999-12-31", "", "0")>
    Public Sub Register_writes_the_period_and_its_log(endDate As String, endymd As String, gubun As String)
        Using frm = Open("frmCovidNatlSupport", "10001", "20261120", "04", "20261215"), boxes As New MessageBoxes()
            frm.dtpEymd.Value = CDate(endDate)
            frm.btnSave.PerformClick()
            Assert.Empty(boxes.Texts)
            Assert.False(frm.Visible)
            ' The joined columns show the defaults that were saved: ch_itauto 1, ch_jabo 3,
            ' subject 01, code Z002, ch_etc9 0, and the signed-in user admin as ch_inuser.
            Assert.Equal("1|10001|20261120|04|20261215|" & endymd & "|3|01|" & gubun & "|Z002|0|admin",
                         TestDb.Scalar("SELECT CONCAT_WS('|', ch_itauto, ch_chart, ch_ibymd, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun, ch_etc7, ch_etc9, ch_inuser) FROM ich WHERE ch_startymd = '20261215' AND ch_jabo = '3'"))
            ' The log row is tied to its period through ch_auto and tagged '코로나19국비등록' in
            ' ch_etc10.
            Assert.Equal("코로나19국비등록|admin", TestDb.Scalar("SELECT CONCAT_WS('|', l.ch_etc10, l.ch_inuser) FROM ichlog l JOIN ich c ON c.ch_auto = l.ch_auto WHERE c.ch_startymd = '20261215' AND c.ch_jabo = '3'"))
        End Using
    End Sub

    <Fact>
    Public Sub Register_splits_the_period_per_month_when_the_site_says_so()
        Using frm = Open("frmCovidNatlSupport", "10002", "20261201", "04", "20261215"), boxes As New MessageBoxes()
            ' kSetup4 "Y" turns on per-month splitting; the Finally restores "N" so a failing save
            ' cannot leave it set for later tests.
            modCommon.WKSREC(1).kSetup4 = "Y"
            Try
                frm.dtpEymd.Value = #2027-02-15#
                frm.btnSave.PerformClick()
            Finally
                modCommon.WKSREC(1).kSetup4 = "N"
            End Try
            Assert.Empty(boxes.Texts)
            ' 2026-12-15 to 2027-02-15 is cut at month ends into three rows, 12-15 to 12-31, 01-01
            ' to 01-31 and 02-01 to 02-15, and each row gets its own log.
            Assert.Equal("20261215-20261231,20270101-20270131,20270201-20270215",
                         TestDb.Scalar("SELECT GROUP_CONCAT(CONCAT(ch_startymd, '-', ch_endymd) ORDER BY ch_startymd) FROM ich WHERE ch_chart = '10002' AND ch_jabo = '3' AND ch_etc7 = 'Z002' AND ch_gubun = '1'"))
            Assert.Equal("3", TestDb.Scalar("SELECT COUNT(*) FROM ichlog l JOIN ich c ON c.ch_auto = l.ch_auto WHERE c.ch_chart = '10002' AND l.ch_etc10 = '코로나19국비등록'"))
        End Using
    End Sub

    ''' <summary>
    ''' Each case breaks one rule: start after end, the "00" placeholder subject, no code, or a
    ''' period overlapping the one from 2026-11-25; the Z009 case shows the overlap is refused even
    ''' under another code.
    ''' </summary>
    <Theory>
    <InlineData("2026-12-20", "2026-12-15", "01", "Z002", "시작일자가 종료일자 보다 큽니다.!!")>
    <InlineData("2026-12-15", "2026-12-15", "00", "Z002", "과목을 선택하세요.!!")>
    <InlineData("2026-12-15", "2026-12-15", "01", "", "특정기호를 선택하세요.!!")>
    <InlineData("2026-11-28", "2026-12-15", "01", "Z009", "코로나19 국비지원으로 등록된 자료가 있습니다.!!")>
    <InlineData("2026-11-21", "2026-12-15", "01", "Z002", "코로나19 국비지원으로 등록된 자료가 있습니다.!!")>
    Public Sub Register_checks_the_input(startDate As String, endDate As String, kwamok As String, vCode As String, message As String)
        Using frm = Open("frmCovidNatlSupport", "10001", "20261120", "04", "20261215"), boxes As New MessageBoxes()
            Dim before = CovidRows()
            frm.dtpSymd.Value = CDate(startDate)
            frm.dtpEymd.Value = CDate(endDate)
            csCombo.set_SelectedValue(frm.cmbKwamok, 0, kwamok)
            csCombo.set_SelectedValue(frm.cmbVCode, 0, vCode)
            frm.btnSave.PerformClick()
            ' A refused save shows exactly its one message, keeps the form open and adds no row.
            Assert.Equal({message}, boxes.Texts)
            Assert.True(frm.Visible)
            Assert.Equal(before, CovidRows())
        End Using
    End Sub

    <Fact>
    Public Sub Exit_closes_without_writing()
        Using frm = Open("frmCovidNatlSupport", "10001", "20261120", "04", "20261215")
            Dim before = CovidRows()
            ' Exit hides the form without any message box and leaves the support row count as it
            ' was.
            frm.btnExit.PerformClick()
            Assert.False(frm.Visible)
            Assert.Equal(before, CovidRows())
        End Using
    End Sub

End Class
