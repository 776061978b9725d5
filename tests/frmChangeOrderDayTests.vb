Imports fentaDex
Imports Xunit

Public Class frmChangeOrderDayTests

    ''' <summary>
    ''' Arguments go to the start in the order form name, chart and admission date, and TestDb.Open
    ''' reloads the sample data first, so each test begins from the same rows.
    ''' </summary>
    Private Function Open(chart As String, ibymd As String) As frmChangeOrderDay
        Return TestDb.Open(Of frmChangeOrderDay)("frmChangeOrderDay", chart, ibymd)
    End Function

    ''' <summary>
    ''' Setting SelectedValue alone does not run the form's drop-down handling, so OnDropDownClosed
    ''' is raised afterwards as if the user had closed the list; the tests below depend on that to
    ''' rebuild the term list.
    ''' </summary>
    Private Sub ChooseKind(frm As frmChangeOrderDay, kind As String)
        frm.com_DayIndex.SelectedValue = kind
        Raise(frm.com_DayIndex, "OnDropDownClosed")
    End Sub

    <Fact>
    Public Sub Opening_selects_the_stored_kind_and_term()
        Using frm = Open("10001", "20261120")
            Assert.Equal("김영수", frm.txt_suName.Text)
            Assert.Equal("1", frm.com_DayIndex.SelectedValue)
            Assert.Equal("02", frm.com_TermIndex.SelectedValue)
            Assert.Equal("월요일", frm.com_TermIndex.Text)
        End Using
        Using frm = Open("12345", "20261205")
            Assert.Equal("03", frm.com_Jinchal.SelectedValue)
        End Using
    End Sub

    ''' <summary>
    ''' Kinds 1 to 3 give a list whose last key is its length in two digits, e.g. kind "2" gives 15
    ''' items ending in "15"; kind "0" gives a single "00" entry.
    ''' </summary>
    <Theory>
    <InlineData("0", 1, "00")>
    <InlineData("1", 7, "07")>
    <InlineData("2", 15, "15")>
    <InlineData("3", 30, "30")>
    Public Sub Choosing_a_kind_rebuilds_the_term_list(kind As String, count As Integer, lastKey As String)
        Using frm = Open("10002", "20261201")
            ChooseKind(frm, kind)
            Assert.Equal(count, frm.com_TermIndex.Items.Count)
            frm.com_TermIndex.SelectedIndex = count - 1
            Assert.Equal(lastKey, frm.com_TermIndex.SelectedValue)
        End Using
    End Sub

    <Fact>
    Public Sub Save_writes_kind_and_term_and_logs()
        ' The single Yes answers the save confirmation; one recorded text shows saving asks once
        ' and shows nothing afterwards.
        Using frm = Open("10002", "20261201"), boxes As New MessageBoxes(DialogResult.Yes)
            ChooseKind(frm, "3")
            frm.com_TermIndex.SelectedValue = "15"
            frm.btn_mSave.PerformClick()
            Assert.Equal({"이순자(10002-입원일자:2026년 12월 01일)님의 오더일자구분을 저장하시겠습니까?"}, boxes.Texts)
            ' Kind and term are stored in it_etc7 and it_etc8 of the admission row, and a copy
            ' goes to itlog tagged '오더일자등록'.
            Assert.Equal("3/15", TestDb.Scalar("SELECT CONCAT(it_etc7, '/', it_etc8) FROM it WHERE it_chart = '10002'"))
            Assert.Equal("3/15", TestDb.Scalar("SELECT CONCAT(it_etc7, '/', it_etc8) FROM itlog WHERE it_chart = '10002' AND it_etc14 = '오더일자등록'"))
            Assert.False(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Save_asks_for_a_term_and_writes_nothing_on_no()
        ' OK answers the missing-term warning from the first click, and No answers the
        ' confirmation from the second.
        Using frm = Open("10002", "20261201"), boxes As New MessageBoxes(DialogResult.OK, DialogResult.No)
            ChooseKind(frm, "1")
            frm.com_TermIndex.SelectedIndex = -1
            frm.btn_mSave.PerformClick()
            frm.com_TermIndex.SelectedValue = "03"
            frm.btn_mSave.PerformClick()
            Assert.Equal("반복구분을 선택하세요.!!", boxes.Texts(0))
            ' Two texts are the warning and the declined confirmation; the row keeps its sample
            ' 0/00 and itlog gets no row.
            Assert.Equal(2, boxes.Texts.Count)
            Assert.Equal("0/00", TestDb.Scalar("SELECT CONCAT(it_etc7, '/', it_etc8) FROM it WHERE it_chart = '10002'"))
            Assert.Equal("0", TestDb.Scalar("SELECT COUNT(*) FROM itlog"))
        End Using
    End Sub

End Class
