' Shows and registers COVID-19 national-support (Z002/Z009) records in the ich table for one
' admission. firstSetting must run first: it loads the admission record (itR) and a template
' charge record (chR), fills the combos and header fields, and lists existing support rows. On
' save, covidNatlSupportInsert checks the form input and rejects periods that overlap an existing
' support row. It then inserts one row, or one row per calendar month, copied from chR, logs each
' insert, and closes the form.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModComSpread
Public Class frmCovidNatlSupport
    Public covidNatlInserted As Boolean
    Friend mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Admission record loaded by firstSetting; the listing, the overlap check and the insert all
    ''' read chart, admission date and type from it.
    ''' </summary>
    Private itR As itRecord
    ''' <summary>
    ''' Template record from chReadFromChart; its Kwamok preselects the subject combo, and
    ''' covidNatlSupportInsert writes the new period onto it.
    ''' </summary>
    Private chR As chRecord

    ''' <summary>
    ''' Returns False, with nothing shown, if either record cannot be read. Ymd is yyyyMMdd and
    ''' serves as the age reference date and as the initial start and end date.
    ''' </summary>
    Public Function firstSetting(ByVal Chart As String, ByVal Ibymd As String, ByVal Yuhyung As String, ByVal Ymd As String, ByVal Bscode As String) As Boolean
        Call modComSpread.SpreadSetCursor(Me)

        If itReadFromChart(itR, Chart, Ibymd) = False Then Return False
        '아래 과목 장기 특정기호 받아서 사용
        If chReadFromChart(chR, itR.Chart, itR.AdmissionDate, Yuhyung, Ymd) = False Then Return False
        With itR
            .Yuhyung = Yuhyung
            .Sex = modCommon.sexSeek(.Jumin)
            ' Only the first three characters of the NaiGaesan result are passed to Val, which
            ' stops at the first non-numeric character.
            .Age = Val(Mid(modCommon.NaiGaesan(Ymd, .Jumin), 1, 3))

            ' An empty Bscode is looked up for this chart, date and admission date instead of
            ' being left blank.
            If Bscode = "" Then
                .bsCode = modCommon.bsCodeSeek(modCommon.myCon, .Chart, Ymd, Ibymd, "")
            Else
                .bsCode = Bscode
            End If
        End With
        kwamokComboSet()
        vCodeComboSet()

        txtChart.Text = itR.Chart
        txtSuname.Text = itR.Suname
        txtAge.Text = itR.Sex & "/" & itR.Age
        dtpIbymd.Text = modCommon.Dtrim(itR.AdmissionDate)
        ' A stored 123456789 is shown as "123/4567/89"; a blank code stays blank.
        txtBsCode.Text = IIf(Trim(itR.bsCode) = "", "", Format(Val(itR.bsCode), "000/0000/00"))

        ' "20210315" goes through Val and the format "0000-00-00" to become "2021-03-15", which
        ' CDate then parses.
        dtpSymd.Value = CDate(Format(Val(Ymd), "0000-00-00"))
        dtpEymd.Value = CDate(Format(Val(Ymd), "0000-00-00"))

        csCombo.set_SelectedValue(cmbKwamok, 0, chR.Kwamok)
        csCombo.set_SelectedValue(cmbVCode, 0, "Z002")

        listLoad()

        Return True
    End Function

    Private Sub kwamokComboSet()
        Dim dt As DataTable = Nothing

        cmbKwamok.Items.Clear()

        Dim Query As String = ""

        ' Only kt codes 1600 to 1699 are read, and the leading "16" is cut off, so '1623' becomes
        ' combo value '23'. ibwonList puts the "16" back when it looks up the name.
        Query &= vbLf & " SELECT MID(kt_code, 3, 2) AS kt_code, kt_myung FROM kt "
        Query &= vbLf & " WHERE kt_code >= '1600'"
        Query &= vbLf & " AND kt_code < '1700'"
        Query &= vbLf & " ORDER BY kt_code ASC"

        dt = modCommon.My_SELECT(modCommon.myCon, Query, modCommon.WSREC.DBDir)

        ' If no codes are found, the combo is left empty, and saving then fails the subject check.
        If dt.Rows.Count < 1 Then
            dt = Nothing
            Exit Sub
        End If

        Dim dr As DataRow = Nothing

        For Each dr In dt.Rows
            Dim code As String = Trim(dr("kt_code") & "")
            Dim valu As String = Trim(dr("kt_myung") & "")

            csCombo.ItemsAdd(cmbKwamok, code & " " & valu, code)
        Next
        dt = Nothing
    End Sub

    ''' <summary>
    ''' The first entry has an empty value, so choosing it makes the save stop at the special-code
    ''' check.
    ''' </summary>
    Private Sub vCodeComboSet()
        cmbVCode.Items.Clear()

        csCombo.ItemsAdd(cmbVCode, "     해당없음", "")
        csCombo.ItemsAdd(cmbVCode, "Z002 코로나19 본인부담지원대상", "Z002")
        csCombo.ItemsAdd(cmbVCode, "Z009 코로나19 본인부담지원대상(식대포함)", "Z009")
    End Sub

    Private Sub listLoad()
        Dim Ymd As String = Format(dtpSymd.Value, "yyyyMMdd")

        ibwonList(Ymd)
    End Sub

    ''' <summary>
    ''' Escapes quotes in values that are pasted into literal SQL text; Nothing is treated as an
    ''' empty string.
    ''' </summary>
    Private Function sqlValue(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Rebuilds the grid with rows of this admission that start on or before Ymd, newest first. It
    ''' uses the same jabo, code and subject filters as covidExist.
    ''' </summary>
    Public Sub ibwonList(ByVal Ymd As String)
        Dim dt As DataTable = Nothing
        Dim Query As String

        With sprList.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        Query = " SELECT * FROM ich
            WHERE ch_chart = '" & sqlValue(itR.Chart) & "' 
            AND ch_ibymd = '" & sqlValue(itR.AdmissionDate) & "' 
            AND ch_yuhyung = '" & sqlValue(itR.Yuhyung) & "' 
            AND ch_startymd <= '" & sqlValue(Ymd) & "' 
            AND ch_jabo = '3' 
            AND ch_etc7  IN ( 'Z002', 'Z009' ) 
            AND ch_kwamok < '80' 
            ORDER BY ch_startymd DESC "

        dt = modCommon.My_SELECT(modCommon.myCon, Query, modCommon.WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If
        Dim cnt As Integer = -1

        With sprList.ActiveSheet
            .RowCount = dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                Dim chR As chRecord = chReadFromRs(dr)

                cnt += 1
                ' The whole record is kept in the Tag of column 0 so a row can be mapped back to
                ' its data.
                .Cells(cnt, 0).Tag = chR
                CellX(sprList.ActiveSheet, cnt, "시작일자").Value = chR.Startymd.ToShortDateString
                CellX(sprList.ActiveSheet, cnt, "종료일자").Value = chR.Endymd.ToShortDateString
                CellX(sprList.ActiveSheet, cnt, "구분").Value = chR.Gubun & " " & modExchange.gubunNameSeek(chR.Gubun)
                CellX(sprList.ActiveSheet, cnt, "협진").Value = chR.Jabo & " " & modExchange.consultNameSeek(chR.Jabo)
                CellX(sprList.ActiveSheet, cnt, "과목").Value = chR.Kwamok & " " & modExchange.ktNameSeek("16" & chR.Kwamok)
                CellX(sprList.ActiveSheet, cnt, "장기").Value = chR.Etc4 & " " & modExchange.ldrgNameSeek(chR.Etc4)
                CellX(sprList.ActiveSheet, cnt, "특정기호").Value = chR.Etc7 & " " & modExchange.vCodeNameSeek(chR.Etc7)
            Next
        End With

        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' An existing row overlaps when its start is on or before Eymd and its end is on or after Ymd.
    ''' For example, a row from 20210301 to 20210310 blocks a new period from 20210305 to 20210320.
    ''' </summary>
    Private Function covidExist(ByVal Chart As String, ByVal Ibymd As String, ByVal Yuhyung As String, ByVal Ymd As String, ByVal Eymd As String) As Boolean
        Dim exist As Boolean
        Dim dt As DataTable
        Dim Query As String

        Query = " SELECT * FROM ich "
        Query = Query & " WHERE ch_chart = '" & sqlValue(Chart) & "' "
        Query = Query & " AND ch_ibymd = '" & sqlValue(Ibymd) & "' "
        Query = Query & " AND ch_yuhyung = '" & sqlValue(Yuhyung) & "' "
        Query = Query & " AND ( '" & sqlValue(Eymd) & "' = '' OR ch_startymd <= '" & sqlValue(Eymd) & "' ) "
        Query = Query & " AND ( ch_endymd = '' OR ch_endymd >= '" & sqlValue(Ymd) & "' ) "
        Query &= " AND ch_jabo = '3' "
        Query &= " AND ch_etc7 IN ( 'Z002', 'Z009' ) "
        Query &= " AND ch_kwamok < '80' "
        Query &= " ORDER BY ch_startymd DESC "

        dt = modCommon.My_SELECT(modCommon.myCon, Query, modCommon.WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            exist = False
        Else
            exist = True
        End If

        dt.Dispose()
        Return exist
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        covidNatlSupportInsert()
    End Sub

    Private Function covidNatlSupportInsert() As Boolean
        Dim chR As chRecord = Me.chR
        Dim In_ChR As New chRecord
        Dim Y As String
        Dim yy, mm As Integer
        Dim r_sYmd, r_eYmd As String

        Dim pt_sYmd As String = ""
        Dim pt_eYmd As String = ""

        With chR
            .itAuto = itR.Auto
            .Chart = itR.Chart
            .AdmissionDate = itR.AdmissionDate
            .Yuhyung = itR.Yuhyung

            .Startymd = Format(dtpSymd.Value, "yyyyMMdd")
            .Endymd = Format(dtpEymd.Value, "yyyyMMdd")

            ' Dates in yyyyMMdd form compare correctly as strings.
            If Trim(.Startymd) > Trim(.Endymd) Then
                MsgBox("시작일자가 종료일자 보다 큽니다.!!", MsgBoxStyle.Information, "예 시 시 스 템 (주)")
                Return False
            End If

            ' An end year of 9000 or later is stored as an empty, open-ended end.
            If Strings.Left(.Endymd, 4) >= "9000" Then .Endymd = ""

            .Kwamok = csCombo.get_SelectedValue(cmbKwamok, 0)

            ' An unselected subject gives Val("") = 0 and is rejected.
            If Val(.Kwamok) < 1 Or Val(.Kwamok) > 99 Then
                MsgBox("과목을 선택하세요.!!", MsgBoxStyle.Information, "예 시 시 스 템 (주)")
                Return False
            End If

            .Jabo = "3"

            .Etc7 = csCombo.get_SelectedValue(cmbVCode, 0)
            If Trim(.Etc7) = "" Then
                MsgBox("특정기호를 선택하세요.!!", MsgBoxStyle.Information, "예 시 시 스 템 (주)")
                Return False
            End If

            If Trim(itR.Etc2) = "1" Then '일반인 경우...
                .Etc4 = "3"
                .Etc5 = "0"
            End If

            ' Gubun is "1" for a closed period and "0" for an open-ended one.
            .Gubun = "1"
            If Trim(.Endymd) = "" Then .Gubun = "0"

            .Etc9 = "0" '전송 완료번호 클리어
            .inUser = modCommon.USERNAME

            ' The new period is tested for overlap with existing Z002/Z009 records. An empty end,
            ' on either side, counts as open-ended.
            If covidExist(.Chart, .AdmissionDate, .Yuhyung, .Startymd, .Endymd) = True Then
                MsgBox("코로나19 국비지원으로 등록된 자료가 있습니다.!!", MsgBoxStyle.Information, "예 시 시 스 템 (주)")
                Return False
            End If

            ' The period is split by month only when the site setting kSetup4 is "Y", an end date
            ' exists, and start and end fall in different months.
            If UCase(modCommon.WKSREC(.Saup).kSetup4) = "Y" AndAlso Trim(.Endymd) <> "" AndAlso Strings.Left(.Startymd, 6) <> Strings.Left(.Endymd, 6) Then
                r_sYmd = .Startymd
                r_eYmd = .Endymd
                Y = Strings.Left(r_sYmd, 6)

                ' Y is a yyyyMM string; monthTermSeek fills pt_sYmd and pt_eYmd for month Y, and
                ' these become that row's bounds. For example, 20210315 to 20210510 loops over
                ' 202103, 202104 and 202105.
                Do While Trim(Y) <= Strings.Left(r_eYmd, 6)
                    yy = Val(Strings.Left(Y, 4))
                    mm = Val(Mid(Y, 5, 2))

                    Call clsCalcModule.monthTermSeek(Y, r_sYmd, r_eYmd, pt_sYmd, pt_eYmd)

                    In_ChR = chR

                    ' The first month keeps the template's other fields. Later months reset Auto
                    ' and the amount, status and transmission fields so each month is inserted as
                    ' a fresh row.
                    If Trim(.Startymd) = Trim(pt_sYmd) Then
                        In_ChR.Endymd = pt_eYmd
                        In_ChR.Gubun = "1"
                        chTableInsert(In_ChR)
                        ' The new row's Auto is read back after the insert so the log entry refers
                        ' to it.
                        In_ChR.Auto = ichAutoSeek(In_ChR.itAuto, In_ChR.Chart, In_ChR.AdmissionDate)
                        chLogTableInsert(In_ChR, "코로나19국비등록", mUsrR.ID)
                    Else
                        In_ChR.Auto = 0
                        In_ChR.Startymd = pt_sYmd
                        In_ChR.Endymd = pt_eYmd
                        In_ChR.Gubun = "1"
                        In_ChR.simChk = "0"
                        In_ChR.TeTime = ""
                        In_ChR.Etc1 = 0
                        In_ChR.Sang = 0
                        In_ChR.bonKumak = 0
                        In_ChR.inUser = modCommon.USERNAME

                        chTableInsert(In_ChR)
                        In_ChR.Auto = ichAutoSeek(In_ChR.itAuto, In_ChR.Chart, In_ChR.AdmissionDate)
                        chLogTableInsert(In_ChR, "코로나19국비등록", mUsrR.ID)
                    End If

                    ' Rolls over the year, so 202112 is followed by 202201.
                    mm += 1
                    If mm > 12 Then
                        yy += 1
                        mm = 1
                    End If
                    Y = Format(yy, "0000") & Format(mm, "00")

                Loop
            Else
                ' A single month or open-ended period is inserted as one row.
                In_ChR = chR
                chTableInsert(In_ChR)
                In_ChR.Auto = ichAutoSeek(In_ChR.itAuto, In_ChR.Chart, In_ChR.AdmissionDate)
                chLogTableInsert(In_ChR, "코로나19국비등록", mUsrR.ID)
            End If
            ' The form closes only on success; every validation failure returns False with the
            ' form still open.
            Me.Close()
            Return True

        End With
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The subject list is reloaded from the database each time it drops down.
    ''' </summary>
    Private Sub cmbKwamok_DropDown(sender As Object, e As EventArgs) Handles cmbKwamok.DropDown
        kwamokComboSet()
    End Sub

    Private Sub cmbVCode_DropDown(sender As Object, e As EventArgs) Handles cmbVCode.DropDown
        vCodeComboSet()
    End Sub
End Class
