Imports fentaDex
Imports Xunit

Public Class frmSpecifyPeriodTests

    ' ich rows of the sample data.
    Private ichRows As String

    Private Function Open(ParamArray args() As String) As frmSpecifyPeriod
        ' Open resets the data before preparing the form. Prepare skips the reset for tests that
        ' edit rows first.
        TestDb.Fresh()
        ichRows = TestDb.Scalar("SELECT COUNT(*) FROM ich")
        Return Prepare(args)
    End Function

    Private Function Prepare(ParamArray args() As String) As frmSpecifyPeriod
        Dim frm = CType(modStart.PrepareForm(args), frmSpecifyPeriod)
        ' ?. is needed because PrepareForm returns Nothing when the form refuses to open.
        frm?.Show()
        Return frm
    End Function

    Private Function Cell(frm As frmSpecifyPeriod, row As Integer, column As String) As Object
        Return pelnodexModComSpread.modComSpread.CellX(frm.spr.Sheets(0), row, column)
    End Function

    ''' <summary>Clicks the 변경 cell of row as the grid does.</summary>
    Private Sub ClickChange(frm As frmSpecifyPeriod, row As Integer)
        Application.DoEvents()
        ' spr hosts a DataGridView, and the click is raised on that inner grid at the index of the
        ' 특정변경 column.
        Dim grid = frm.spr.Controls.OfType(Of DataGridView)().First()
        Dim column = frm.spr.Sheets(0).Columns("특정변경").Index
        ControlEvents.Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(column, row))
    End Sub

    ''' <summary>
    ''' Answers the list picker: chooses the entry with key, or cancels when key is Nothing.
    ''' </summary>
    Private Class ListPicker
        Implements IDisposable

        Public Shown As Boolean
        Private ReadOnly key As String
        ''' <summary>
        ''' This Windows Forms timer ticks on the UI thread, so it also runs inside the modal loop
        ''' of a picker opened by the click. It polls every 30 ms.
        ''' </summary>
        Private WithEvents timer As New Timer With {.Interval = 30}

        Public Sub New(key As String)
            Me.key = key
            timer.Start()
        End Sub

        Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
            ' ToList takes a snapshot, because setting DialogResult closes a modal form and
            ' changes OpenForms during the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                Dim list = f.Controls.OfType(Of ListBox)().FirstOrDefault()
                If list Is Nothing OrElse Not f.Visible Then Continue For
                Shown = True
                If key Is Nothing Then
                    f.DialogResult = DialogResult.Cancel
                Else
                    ' The entry is matched by key plus a space, so key 4 matches an entry starting
                    ' "4 ". FindIndex gives -1 when no entry matches.
                    list.SelectedIndex = list.Items.Cast(Of Object).ToList().FindIndex(Function(x) x.ToString().StartsWith(key & " "))
                    f.DialogResult = DialogResult.OK
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub Opening_lists_the_open_periods_with_a_change_button_on_special_ones()
        ' The open periods start on 5 and 10 December. Only the second, shown as ICU, opens the
        ' picker when its change cell is clicked.
        Using frm = Open("frmSpecifyPeriod", "12345", "20261205", "04", "20261215")
            Assert.Equal(2, frm.spr.Sheets(0).RowCount)
            Assert.Equal("2026-12-05", Cell(frm, 0, "시작일자").Value)
            Assert.Equal("2026-12-10", Cell(frm, 1, "시작일자").Value)
            Assert.Equal("ICU", Cell(frm, 1, "특정").Value)
            Using picker As New ListPicker(Nothing)
                ClickChange(frm, 0)
                Assert.False(picker.Shown)
                ClickChange(frm, 1)
                Assert.True(picker.Shown)
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData("4", "4", "격리실", "변경되었습니다.!!")>
    <InlineData("3", "3", "ICU", "")>
    <InlineData(Nothing, "3", "ICU", "")>
    Public Sub Change_sets_the_category_of_a_special_period(key As String, etc9 As String, shown As String, message As String)
        ' Picking 4 writes ch_etc9 4 to the ich row with ch_auto 5, shows the new name and reports
        ' the change. Picking the current 3 or cancelling writes nothing and shows no message. No
        ' ichlog row is written in any case.
        Using frm = Open("frmSpecifyPeriod", "12345", "20261205", "04", "20261215"), boxes As New MessageBoxes(), picker As New ListPicker(key)
            ClickChange(frm, 1)
            Assert.Equal(message, boxes.Last)
            Assert.Equal(etc9, TestDb.Scalar("SELECT ch_etc9 FROM ich WHERE ch_auto = 5"))
            Assert.Equal(shown, Cell(frm, 1, "특정").Value)
            Assert.Equal("0", TestDb.Scalar("SELECT COUNT(*) FROM ichlog"))
        End Using
    End Sub

    <Theory>
    <InlineData("9999-12-31", "", "0")>
    <InlineData("2026-12-20", "20261220", "1")>
    Public Sub Save_registers_a_special_period_with_its_log(endDate As String, endymd As String, gubun As String)
        ' Index 1 inserts a new ich row. An end of 9999-12-31 is stored as empty with ch_gubun 0,
        ' while a real end is stored with ch_gubun 1. A log row records the insert.
        Using frm = Open("frmSpecifyPeriod", "10001", "20261120", "04", "20261215", "", "1"), boxes As New MessageBoxes()
            frm.com_Kwamok.SelectedValue = "01"
            frm.dt_eYmd.Value = CDate(endDate)
            frm.btn_mSave.PerformClick()
            Assert.Empty(boxes.Texts)
            Assert.False(frm.Visible)
            Dim auto = TestDb.Scalar("SELECT MAX(ch_auto) FROM ich")
            ' MySQL's CONCAT_WS skips NULL but keeps empty strings, so an empty ch_endymd shows as
            ' nothing between two bars.
            Assert.Equal("1|10001|20261120|1|04|20261215|" & endymd & "|0|01|" & gubun & "|3|0|1|admin",
                         TestDb.Scalar("SELECT CONCAT_WS('|', ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun, ch_etc4, ch_etc5, ch_etc9, ch_inuser) FROM ich WHERE ch_auto = " & auto))
            Assert.Equal("특정기간등록|admin|1", TestDb.Scalar("SELECT CONCAT_WS('|', ch_etc10, ch_inuser, ch_etc9) FROM ichlog WHERE ch_auto = " & auto))
        End Using
    End Sub

    <Fact>
    Public Sub Save_with_index_2_ends_and_recategorises_the_open_special_period()
        ' Index 2 opens on the open special period from 10 December with the start locked. Saving
        ' updates that row in place: end, category and ch_gubun 1. It logs the change with the
        ' row's ch_auto.
        Using frm = Open("frmSpecifyPeriod", "12345", "20261205", "04", "20261215", "", "2"), boxes As New MessageBoxes()
            Assert.False(frm.dt_sYmd.Enabled)
            Assert.Equal(#2026-12-10#, frm.dt_sYmd.Value)
            Assert.Equal("3", frm.com_SpecifyGubun.SelectedValue)
            frm.dt_eYmd.Value = #2026-12-20#
            frm.com_SpecifyGubun.SelectedValue = "5"
            frm.btn_mSave.PerformClick()
            Assert.Empty(boxes.Texts)
            Assert.False(frm.Visible)
            Assert.Equal(ichRows, TestDb.Scalar("SELECT COUNT(*) FROM ich"))
            Assert.Equal("20261210|20261220|1|5|admin", TestDb.Scalar("SELECT CONCAT_WS('|', ch_startymd, ch_endymd, ch_gubun, ch_etc9, ch_upuser) FROM ich WHERE ch_auto = 5"))
            Assert.Equal("5|20261220|5|특정기간변경|admin", TestDb.Scalar("SELECT CONCAT_WS('|', ch_auto, ch_endymd, ch_etc9, ch_etc10, ch_inuser) FROM ichlog"))
        End Using
    End Sub

    <Theory>
    <InlineData("3", True)>
    <InlineData("1", False)>
    Public Sub Opening_for_update_locks_the_category_of_pneumonia_and_sepsis(etc9 As String, enabled As Boolean)
        TestDb.Fresh()
        ' The form's handling of category 3 is the point: with 3 the combo opens locked, with 1 it
        ' stays editable.
        pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, "UPDATE ich SET ch_etc9 = '" & etc9 & "' WHERE ch_auto = 5", pelnodexModCommon.modCommon.WSREC.DBDir)
        Using frm = Prepare("frmSpecifyPeriod", "12345", "20261205", "04", "20261215", "", "2")
            Assert.Equal(etc9, frm.com_SpecifyGubun.SelectedValue)
            Assert.Equal(enabled, frm.com_SpecifyGubun.Enabled)
        End Using
    End Sub

    <Theory>
    <InlineData("20261202", "해당일자(2026년 12월 02일)에 특정기간으로 등록된 기간이 없습니다.!!")>
    <InlineData("20261215", "해당일자(2026년 12월 15일)에 특정기간으로 등록된 기간은 이미 마감되었습니다.!!")>
    Public Sub Opening_for_update_without_an_open_special_period_says_why(ymd As String, message As String)
        Using boxes As New MessageBoxes()
            ' With index 2 the form refuses to open when no special period covers the date, or
            ' when the one covering it is already closed. It shows one message saying why.
            Assert.Null(Open("frmSpecifyPeriod", "10002", "20261201", "04", ymd, "", "2"))
            Assert.Equal({message}, boxes.Texts)
        End Using
    End Sub

    <Theory>
    <InlineData("2026-11-19", "9999-12-31", "01", "1", "현재(2026년 11월 19일) 미분리된 입원건이 없습니다.!!")>
    <InlineData("2026-12-20", "2026-12-15", "01", "1", "시작일자가 종료일자 보다 큽니다.!!")>
    <InlineData("2026-12-15", "9999-12-31", "", "1", "과목을 선택하세요.!!")>
    <InlineData("2026-12-15", "9999-12-31", "01", "", "특정구분을 선택하세요.!!")>
    Public Sub Save_checks_the_input(startDate As String, endDate As String, kwamok As String, gubun As String, message As String)
        ' Save refuses a start before the 20 November admission, a start after the end, a missing
        ' subject and a missing category, each with its own message. No ich or ichlog row is
        ' written and the form stays open.
        Using frm = Open("frmSpecifyPeriod", "10001", "20261120", "04", "20261215"), boxes As New MessageBoxes()
            frm.dt_sYmd.Value = CDate(startDate)
            frm.dt_eYmd.Value = CDate(endDate)
            If kwamok <> "" Then frm.com_Kwamok.SelectedValue = kwamok
            If gubun <> "" Then frm.com_SpecifyGubun.SelectedValue = gubun
            frm.btn_mSave.PerformClick()
            Assert.Equal({message}, boxes.Texts)
            Assert.True(frm.Visible)
            Assert.Equal(ichRows, TestDb.Scalar("SELECT COUNT(*) FROM ich"))
            Assert.Equal("0", TestDb.Scalar("SELECT COUNT(*) FROM ichlog"))
        End Using
    End Sub

    <Fact>
    Public Sub Exit_closes_without_writing()
        Using frm = Open("frmSpecifyPeriod", "10001", "20261120", "04", "20261215", "", "1")
            frm.com_Kwamok.SelectedValue = "01"
            ' Exit closes the form without writing the chosen subject.
            frm.btn_mExit.PerformClick()
            Assert.False(frm.Visible)
            Assert.Equal(ichRows, TestDb.Scalar("SELECT COUNT(*) FROM ich"))
        End Using
    End Sub

End Class
