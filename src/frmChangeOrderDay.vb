' Lets a user view and change an admission record's order-day setting: a cycle key and a term key,
' stored in it_etc7 and it_etc8 of the it table. On load, the row matching the chart number and
' admission date selects the stored cycle, then Mcombox_TermIndex rebuilds the term choices for
' that cycle before the stored term is selected. Closing the cycle drop-down rebuilds the term
' choices again. Saving validates the term, asks for confirmation, reads the record through
' itReadFromChart, updates both columns by it_auto, writes a log row and closes the form.
Imports DevComponents.DotNetBar
Imports System.Resources
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports fentaDex.modExchange
Public Class frmChangeOrderDay
    ''' <summary>
    ''' User record handed to itLogTableInsert on save; nothing in this class assigns it.
    ''' </summary>
    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Private Sub frmChangeOrderDay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim qry As String = ""
        ' The CASE turns an empty it_etc7 or it_etc8 into 0, so the checks against 0 below see a
        ' number; any other stored value, such as "2", is trimmed and used as a combo key.
        qry = qry & vbLf & "SELECT (case when it_etc7 = '' then 0 else it_etc7 end) as Day , (case when it_etc8 = '' then 0 else it_etc8 end ) as term"
        qry = qry & vbLf & "FROM it "
        qry = qry & vbLf & "WHERE it_chart = '" & MySqlHelper.EscapeString(txt_chart.Text) & "'"
        qry = qry & vbLf & " AND it_ibymd = '" & Replace(dt_ibYmd.Text, "-", "") & "'"

        dt = My_SELECT(myCon, qry, WSREC.DBDir)
        ' With no matching row the cycle text is blanked and the term list is left untouched.
        If dt.Rows.Count = 0 Then
            com_DayIndex.Text = ""
        Else
            If dt.Rows(0).Item("day") = 0 Then
                com_DayIndex.SelectedValue = "0"
            Else
                com_DayIndex.SelectedValue = Trim(dt.Rows(0).Item("Day"))
            End If
            ' The term list has to be rebuilt for the loaded cycle first, or the stored term key
            ' would not be among the choices to select.
            Mcombox_TermIndex()
            If dt.Rows(0).Item("term") = 0 Then
                com_TermIndex.SelectedValue = "00"
            Else
                com_TermIndex.SelectedValue = Trim(dt.Rows(0).Item("term"))
            End If
        End If
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Binds the cycle combo to keys "0" to "3" with Key as the value member, so SelectedValue
    ''' reads and writes these strings.
    ''' </summary>
    Sub Environment_Setting()
        MCombox_Doctor(com_Jinchal, False)
        With com_DayIndex
            Dim comboda As New Dictionary(Of String, String)
            comboda.Add("0", "해당없음")
            comboda.Add("1", "주단위")
            comboda.Add("2", "격주단위")
            comboda.Add("3", "월단위")
            .DataSource = New BindingSource(comboda, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With

    End Sub
    ''' <summary>
    ''' Cycle "0" yields the single key "00" with an empty label. "1" yields "01" to "07", one per
    ''' weekday. "2" yields "01" to "15". Selected index 3 yields "01" to "30". Any other state
    ''' leaves the term list empty.
    ''' </summary>
    Sub Mcombox_TermIndex()
        Dim comboda As New Dictionary(Of String, String)
        If com_DayIndex.SelectedValue = "0" Then
            comboda.Add("00", "")
        ElseIf com_DayIndex.SelectedValue = "1" Then
            comboda.Add("01", "일요일")
            comboda.Add("02", "월요일")
            comboda.Add("03", "화요일")
            comboda.Add("04", "수요일")
            comboda.Add("05", "목요일")
            comboda.Add("06", "금요일")
            comboda.Add("07", "토요일")
        ElseIf com_DayIndex.SelectedValue = "2" Then
            For index As Integer = 1 To 15
                ' Format(7, "00") gives "07", matching the zero-padded term keys used elsewhere.
                comboda.Add(Format(index, "00"), Format(index, "00") & "일")
            Next
        ElseIf com_DayIndex.SelectedIndex = 3 Then
            For index As Integer = 1 To 30
                comboda.Add(Format(index, "00"), Format(index, "00") & "일")
            Next
        End If
        Me.com_TermIndex.DataSource = New BindingSource(comboda, Nothing)
        Me.com_TermIndex.DisplayMember = "Value"
        Me.com_TermIndex.ValueMember = "Key"

    End Sub

    Private Sub com_DayIndex_DropDownClosed(sender As Object, e As EventArgs) Handles com_DayIndex.DropDownClosed
        Call Mcombox_TermIndex()
    End Sub

    ''' <summary>
    ''' Fires on every edit and shows the it_auto of the first row for this chart whose it_teymd is
    ''' empty; the label keeps its old text when nothing matches.
    ''' </summary>
    Private Sub txt_chart_TextChanged(sender As Object, e As EventArgs) Handles txt_chart.TextChanged
        Dim dt As New DataTable
        Dim qry As String = ""

        qry = ""
        qry = qry & vbLf & "SELECT it_auto, it_chart,it_suname, it_jinchal, it_bscode, it_sex, " & Decryptsql("it_jumin", "it_jumin") & ""
        qry = qry & vbLf & "FROM it"
        qry = qry & vbLf & "WHERE it_Chart = '" & MySqlHelper.EscapeString(txt_chart.Text) & "'"
        qry = qry & vbLf & "  AND it_teymd = ''"
        dt = My_SELECT(myCon, qry, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            lab_itauto.Text = dt.Rows(0).Item("it_auto")
        End If
        dt = Nothing
    End Sub

    Private Sub btn_mSave_Click_1(sender As Object, e As EventArgs) Handles btn_mSave.Click
        Dim itr As New itRecord
        Dim Qry As String
        Dim dDay As String = ""
        Dim dTerm As String = ""
        dDay = com_DayIndex.SelectedValue
        dTerm = com_TermIndex.SelectedValue

        ' Only the first cycle entry can be saved without a term.
        If com_DayIndex.SelectedIndex <> 0 Then
            If com_TermIndex.Text = "" Then
                MsgBox("반복구분을 선택하세요.!!", MsgBoxStyle.Information, "예시 시스템 (주)")
                Exit Sub
            End If
        End If

        ' CInt needs the trimmed date text to be digits only, which are then laid out by the
        ' year/month/day mask.
        If MsgBox(txt_suName.Text & "(" &
                   txt_chart.Text & "-입원일자:" &
                   Format(CInt(Mtrim(dt_ibYmd.Text)), "0000년 00월 00일") &
                   ")님의 오더일자구분을 저장하시겠습니까?",
                   MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2,
                  "예시 시스템 (주)") = MsgBoxResult.No Then Exit Sub

        ' Stops without saving when the record can't be read; otherwise itr.Auto keys the UPDATE
        ' below.
        If itReadFromChart(itr, txt_chart.Text, Mtrim(dt_ibYmd.Text)) = False Then Exit Sub
        '데이터가 있을 경우에만

        itr.Etc7 = dDay
        itr.Etc8 = dTerm
        ' Etc14 isn't written by the UPDATE; it only travels with itr into the log row.
        itr.Etc14 = "오더일자등록"

        Qry = ""
        Qry = Qry & vbLf & "UPDATE it SET "
        Qry = Qry & vbLf & "       it_etc7 = '" & itr.Etc7 & "'"
        Qry = Qry & vbLf & "     , it_etc8 = '" & itr.Etc8 & "' "
        Qry = Qry & vbLf & "WHERE it_auto = " & itr.Auto & " "
        My_EXECUTE(myCon, Qry, WSREC.DBDir)

        itLogTableInsert(itr, mUsrR)
        Me.Close()
    End Sub

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub
End Class
