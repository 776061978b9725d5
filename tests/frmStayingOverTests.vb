Imports System.Reflection
Imports fentaDex
Imports Xunit

Public Class frmStayingOverTests

    Private Function Open(ParamArray args() As String) As frmStayingOver
        TestDb.Fresh()
        Dim frm = CType(modStart.PrepareForm(args), frmStayingOver)
        frm.Show()
        Return frm
    End Function

    ''' <summary>Raises a control's event as the control itself would (its protected On... method).</summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>Clicks a row of the leave list as the user would (FpSpread.CellClick).</summary>
    Private Shared Sub ClickListRow(ByVal frm As frmStayingOver, ByVal row As Integer)
        Dim handler = CType(GetType(FarPoint.Win.Spread.FpSpread).GetField("CellClickEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm.spr_StayingOver), EventHandler(Of FarPoint.Win.Spread.CellClickEventArgs))
        handler(frm.spr_StayingOver, New FarPoint.Win.Spread.CellClickEventArgs(row, 1, MouseButtons.Left, False, False))
    End Sub

    Private Shared Sub SetLeave(ByVal frm As frmStayingOver, ByVal overnight As Boolean, ByVal sYmdHms As String, ByVal eYmdHms As String)
        If overnight Then frm.chk_Stayout.Checked = True Else frm.chk_Goout.Checked = True
        frm.dt_SYmd.Value = CDate(Left(sYmdHms, 10))
        frm.dt_STime.Text = Mid(sYmdHms, 12)
        frm.dt_EYmd.Value = CDate(Left(eYmdHms, 10))
        frm.dt_ETime.Text = Mid(eYmdHms, 12)
    End Sub

    Private Shared Function Chojae(ByVal table As String, ByVal chart As String, ByVal ymd As String) As String
        Dim prefix = If(table.StartsWith("jinryo1."), "jr", "dd")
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
            Assert.Equal("9999-12-31", frm.dt_RYmd.Text)
            Assert.Equal("박지훈", frm.com_Doctor.Text)
            Assert.Equal(1, frm.spr_StayingOver.ActiveSheet.RowCount)
            Assert.Equal("4", frm.spr_StayingOver.ActiveSheet.Cells(0, 8).Text)
        End Using
    End Sub

    <Theory>
    <InlineData("확인", "13:00:00", "개인 용무(은행, 관공서)")>
    <InlineData("새로작성", "", "")>
    Public Sub An_existing_outing_on_the_date_is_shown_or_replaced_by_a_new_one(answer As String, sTime As String, reason As String)
        TestDb.Fresh()
        Using dialogs As New Dialogs(Dialogs.Press(answer))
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
            Assert.Equal("2026-12-13", frm.dt_SYmd.Text)
            Assert.Equal("2026-12-16", frm.dt_EYmd.Text)
            Assert.Equal(2, frm.spr_StayingOver.ActiveSheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub A_chart_without_an_admission_on_the_date_does_not_open()
        TestDb.Fresh()
        Assert.Null(modStart.PrepareForm({"frmStayingOver", "10001", "20261120", "20261101"}))
    End Sub

    <Fact>
    Public Sub Clicking_a_listed_leave_opens_it()
        Using frm = Open("frmStayingOver", "10002", "20261201", "20261215")
            Assert.Equal("2", frm.spr_StayingOver.ActiveSheet.Cells(1, 8).Text)
            ClickListRow(frm, 1)
            Assert.True(frm.chk_Goout.Checked)
            Assert.Equal("2026-12-05", frm.dt_SYmd.Text)
            Assert.Equal("가족 행사 참석", frm.txt_Reason.Text)
        End Using
    End Sub

End Class

''' <summary>
''' Acts on the modal windows a job opens besides message boxes (MyMsg, the signature pad, the phrase picker), one
''' step per window in order, and keeps the MyMsg texts.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly steps As Queue(Of Action(Of Form, Dialogs))
    Private ReadOnly done As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 30}

    Public Sub New(ParamArray steps() As Action(Of Form, Dialogs))
        Me.steps = New Queue(Of Action(Of Form, Dialogs))(steps)
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso Not done.Contains(f) AndAlso steps.Count > 0 Then
                done.Add(f)
                steps.Dequeue()(f, Me)
            End If
        Next
    End Sub

    ''' <summary>MyMsg: keeps the text and presses the button with this caption.</summary>
    Public Shared Function Press(ByVal caption As String) As Action(Of Form, Dialogs)
        Return Sub(f, d)
                   d.Texts.Add(f.Controls.OfType(Of Label)().First().Text)
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
