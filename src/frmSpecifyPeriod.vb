' Lets a user register a new special period on an inpatient stay, or change the end and category
' of an existing one, and lists the stay's periods in a grid. firstSetting loads the admission
' record into itR and, when specifyIndex is "2", the period being edited into chAuto. Load then
' runs mSearch, which reads itR, so firstSetting has to run before the form loads. Save sends mode
' "2" to specifyPeriodUpdate and any other mode to specifyPeriodInsert. Both read the form through
' specifyPeriodRead and close the form only when the write and its ichlog row have been made.
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports pelnodexDrawPrint.modTextFile
Imports pelnodexDrawPrint.modGlobal
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModCommon

Partial Public Class frmSpecifyPeriod
    ''' <summary>
    ''' Mode selector: "2" means edit the existing special period found in firstSetting; any other
    ''' value means insert a new one.
    ''' </summary>
    Public specifyIndex As String = ""
    Public specifyChange As Boolean
    Friend CurrentUser As pelnodexVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Admission record filled by firstSetting and read by mSearch, prevChRead and the displayed
    ''' fields.
    ''' </summary>
    Dim itR As modExchange.itRecord
    ''' <summary>
    ''' ch_auto of the period being edited; set only in mode "2" and used as the key in
    ''' specifyPeriodUpdate.
    ''' </summary>
    Dim chAuto As Double
    Public Public_Main As Object

    Private Sub frmSpecifyPeriod_Load(sender As Object, e As EventArgs) Handles Me.Load

        mSearch()

    End Sub
    Public Sub mNew()
    End Sub
    Public Sub mSearch()
        ' ReSharper disable once LocalizableElement
        Dim formattedDate As String = Format(dt_sYmd.Value, "yyyyMMdd")
        Dim sheet As SheetView = spr.Sheets(0)
        ' Periods are fetched for itR's chart, type and admission date, using the start date
        ' currently on the form.
        Dim list As List(Of IchModel) = Local.IchRepository.GetPeriodList(itR.Chart, itR.Yuhyung, formattedDate, itR.AdmissionDate)
        Dim i As Integer = -1
        ' Setting RowCount to 0 first clears rows left from an earlier search, so a refresh after
        ' a change starts from a blank grid.
        sheet.RowCount = 0
        sheet.RowCount = list.Count
        Using ect As New EmptyCellType
            For Each e As IchModel In list
                i += 1
                ' Column 0's Tag keeps the whole model so GetIchModelByRow can recover ch auto and
                ' etc9 for a clicked row.
                sheet.Cells(i, 0).Tag = e
                CellX(sheet, i, "시작일자").Value = e.startymd.ToShortDateString()
                CellX(sheet, i, "종료일자").Value = e.endymd.ToShortDateString()
                CellX(sheet, i, "구분").Value = gubunNameSeek(e.gubun)
                CellX(sheet, i, "협진").Value = consultNameSeek(e.jabo)
                ' The subject code gets "16" put in front before lookup, so kwamok "01" is looked
                ' up as "1601".
                CellX(sheet, i, "과목").Value = ktNameSeek($"16{e.kwamok}")
                CellX(sheet, i, "장기").Value = ldrgNameSeek(e.etc4)
                CellX(sheet, i, "종료").Value = endNameSeek(e.etc5)
                CellX(sheet, i, "특정").Value = specifyNameSeek(e.etc9)

                ' Only rows with etc4 "3" keep the change button. specifyPeriodInsert writes that
                ' value, and every other row gets an empty cell with nothing to click.
                If Not e.etc4 = "3" Then
                    CellX(sheet, i, "특정변경").CellType = ect
                End If
            Next
        End Using

    End Sub
    Private Function GetIchModelByRow(row As Integer) As IchModel
        Dim sheet = spr.Sheets(0)
        ' An empty grid gives Nothing, and a row without a tag gives a blank model rather than
        ' failing the cast.
        If sheet.RowCount = 0 Then Return Nothing
        Dim t = sheet.Cells(row, 0).Tag
        Return If(t Is Nothing, New IchModel, CType(t, IchModel))
    End Function

    Private Sub spr_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles spr.ButtonClicked
        Dim model = GetIchModelByRow(e.Row)
        ' A blank result means the dialog was cancelled. Choosing the category the row already has
        ' skips the database write and the message.
        Dim result = myDialog.ShowList(pelnodexModCommon.clsIt.GetDictOf특정구분(), "변경할 특정구분 항목을 선택하세요.")

        If String.IsNullOrWhiteSpace(result) Then
            Return
        End If

        If model.etc9 = result Then
            Return
        End If

        Local.IchRepository.UpdateSpecific(model.auto, result)
        modCommon.Msg("변경되었습니다.!!", MessageBoxButtons.OK, 1, "")

        ' The grid is searched again so the changed category shows at once.
        mSearch()

    End Sub
    ''' <summary>
    ''' 취소
    ''' </summary>
    Public Sub mCancel()
    End Sub
    Public Sub mSave()
    End Sub
    Public Sub mDelete()
    End Sub
    Public Sub Environment_Setting()
        MCombox_Kwamok(com_Kwamok)

        ' Keys "1" to "6" are the category codes stored in ch_etc9; the combo shows the names and
        ' returns the key as SelectedValue.
        Dim ComboDictionary As New Dictionary(Of String, String)
        ComboDictionary.Add("1", "폐렴")
        ComboDictionary.Add("2", "패혈증")
        ComboDictionary.Add("3", "ICU")
        ComboDictionary.Add("4", "격리실")
        ComboDictionary.Add("5", "외과적수술")
        ComboDictionary.Add("6", "체내출혈")

        Dim BndSource = New BindingSource(ComboDictionary, Nothing)

        com_SpecifyGubun.DataSource = BndSource
        com_SpecifyGubun.DisplayMember = "Value"
        com_SpecifyGubun.ValueMember = "Key"

        ' Starting with no selection leaves Etc9 empty until the user picks one, and
        ' specifyPeriodInsert rejects an empty Etc9.
        com_SpecifyGubun.SelectedIndex = -1
    End Sub

    Public Function firstSetting(Chart As String, Ibymd As String, Yuhyung As String, Ymd As String, Bscode As String) As Boolean
        Dim ok As Boolean
        Dim chR As New modExchange.chRecord

        ' Returns False without touching the form when no admission matches the chart and
        ' admission date.
        ok = modExchange.itReadFromChart(itR, Chart, Ibymd)
        If Not (ok) Then
            Return False
        End If
        With itR
            .Yuhyung = Yuhyung
            .Sex = pelnodexModCommon.modCommon.sexSeek(.Jumin)
            ' Age is the numeric value of the first three characters NaiGaesan returns for Ymd.
            .Age = Val(Mid(pelnodexModCommon.modCommon.NaiGaesan(Ymd, .Jumin), 1, 3))
            If Bscode = "" Then
                .bsCode = pelnodexModCommon.modCommon.bsCodeSeek(pelnodexModCommon.modCommon.myCon, .Chart, Ymd, Ibymd, "")
            Else
                .bsCode = Bscode
            End If
        End With
        Select Case Trim(specifyIndex)
            Case "2"
                ok = modExchange.chReadFromSpecify(chR, itR.Auto, itR.Chart, itR.AdmissionDate, itR.Yuhyung, Ymd)
                If Not (ok) Then
                    Return False
                End If
                chAuto = chR.Auto
        End Select
        txt_chart.Text = itR.Chart
        txt_suName.Text = itR.Suname
        txt_age.Text = itR.Sex & "/" & itR.Age
        dt_ibYmd.Text = pelnodexModCommon.modCommon.Dtrim(itR.AdmissionDate)
        ' An empty code stays empty; otherwise a 9-digit code 123456789 shows as 123/4567/89.
        txt_Bscode.Text = IIf(Trim(itR.bsCode) = "", "", Format(Val(itR.bsCode), "000/0000/00"))

        ' Setting SelectedValue only picks an item once Environment_Setting has bound the category
        ' dictionary, so it has to run before this.
        com_SpecifyGubun.SelectedValue = specifyIndex

        Select Case com_SpecifyGubun.SelectedValue
            Case "2"
                dt_sYmd.Text = pelnodexModCommon.modCommon.Dtrim(chR.Startymd)
                dt_sYmd.Enabled = False
                ' 9999-12-31 stands for an open end: specifyPeriodRead turns any year of 9000 or
                ' later into an empty end date.
                dt_eYmd.Value = CDate("9999-12-31")
                com_Kwamok.SelectedValue = Trim(chR.Kwamok)
                com_Kwamok.Enabled = False
                ' ReSharper disable once StringCompareIsCultureSpecific.1
                com_SpecifyGubun.SelectedValue = Trim(chR.Etc9)
                ' ReSharper disable once StringCompareIsCultureSpecific.1
                If (Trim(chR.Etc9) >= "1") And (Trim(chR.Etc9) <= "2") Then
                    com_SpecifyGubun.Enabled = False
                End If
            Case Else
                ' Ymd is a yyyyMMdd string; Dtrim is passed it before CDate, and the result
                ' becomes the default start.
                dt_sYmd.Value = CDate(pelnodexModCommon.modCommon.Dtrim(Ymd))
                dt_eYmd.Value = CDate("9999-12-31")
        End Select
        Return True
    End Function

    Private Function prevChRead(Ymd As String, ByRef chR As modExchange.chRecord) As Boolean
        Dim tv As New Data.DataTable
        chR.Initialize()

        Dim strSQL As String = ""
        strSQL = strSQL & vbLf & "SELECT * FROM ich "
        ' Each value is escaped with MySqlHelper.EscapeString before being put into the quoted
        ' literal, and a null becomes an empty string.
        strSQL = strSQL & vbLf & "WHERE ch_chart = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(itR.Chart, "")) & "' "
        strSQL = strSQL & vbLf & "  AND ch_ibymd = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(itR.AdmissionDate, "")) & "' "
        strSQL = strSQL & vbLf & "  AND ch_yuhyung = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(itR.Yuhyung, "")) & "' "
        strSQL = strSQL & vbLf & "  AND ch_startymd <= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Ymd, "")) & "' "
        ' An empty ch_endymd marks an open period. The jabo and kwamok limits are string
        ' comparisons, so kwamok "79" is kept while "80" and "9A" are dropped.
        strSQL = strSQL & vbLf & "  AND ch_endymd = '' "
        strSQL = strSQL & vbLf & "  AND ch_jabo < '1' "
        strSQL = strSQL & vbLf & "  AND ch_kwamok < '80' "
        ' Newest start first, so row 0 is the latest open period beginning on or before Ymd.
        strSQL = strSQL & vbLf & "ORDER BY ch_startymd DESC "
        tv = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, strSQL, pelnodexModCommon.modCommon.WSREC.DBDir)
        If tv.Rows.Count = 0 Then
            ' Ymd 20240315 is shown as "2024년 03월 15일".
            MsgBox("현재(" & Format(CInt(Ymd), "0000년 00월 00일") & ") 미분리된 입원건이 없습니다.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Return False
        End If
        With tv.Rows(0)
            chR = modExchange.chReadFromRs(tv.Rows(0))
        End With
        tv = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Registers a special period (ch_etc4 '3', ch_etc9 = the chosen category) from the chosen start,
    ''' carrying over the open period prevChRead finds, with its ichlog row; then closes.
    ''' </summary>
    Private Function specifyPeriodInsert() As Boolean
        Dim chR As New modExchange.chRecord

        ' The new row starts as a copy of the open period, and specifyPeriodRead then replaces its
        ' start, end, gubun and etc9 with the form's values.
        If prevChRead(Format(dt_sYmd.Value, "yyyyMMdd"), chR) = False Then Return False
        If specifyPeriodRead(chR) = False Then Return False

        With chR
            ' Appending "" turns a missing selection into "", whose Val is 0, so the range check
            ' below rejects it.
            .Kwamok = com_Kwamok.SelectedValue & ""
            If Val(.Kwamok) < 1 Or Val(.Kwamok) > 99 Then
                MsgBox("과목을 선택하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
                Return False
            End If
            If Trim(.Etc9) = "" Then
                MsgBox("특정구분을 선택하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
                Return False
            End If

            ' etc4 "3" is what marks the row as a special period; mSearch shows the change button
            ' only for such rows.
            .Etc4 = "3"
            .Etc5 = "0"
            .simChk = "0"
            .TeTime = ""
            .Etc1 = 0
            .Sang = 0
            .bonKumak = 0
            .inUser = pelnodexModCommon.modCommon.USERNAME

            modExchange.chTableInsert(chR)
            ' After the insert, Auto is looked up by itAuto, chart and admission date, so the log
            ' row written next carries the looked-up number.
            .Auto = modExchange.ichAutoSeek(.itAuto, .Chart, .AdmissionDate)
            modExchange.chLogTableInsert(chR, "특정기간등록", CurrentUser.ID)
        End With
        ' The form closes only on success; on any earlier False it stays open with the user's
        ' entries.
        Close()
        Return True
    End Function

    ''' <summary>
    ''' Writes the chosen end and category onto the special period firstSetting found (chAuto), with
    ''' its ichlog row; then closes.
    ''' </summary>
    Private Function specifyPeriodUpdate() As Boolean
        Dim chR As New modExchange.chRecord

        If modExchange.chReadFromAuto(chR, chAuto) = False Then Return False
        If specifyPeriodRead(chR) = False Then Return False

        ' Only the end, gubun and category are written back, so the start read from the form is
        ' not stored here; ch_update gets the server's current time as yyyyMMddHHmmss.
        Using cmd As New MySql.Data.MySqlClient.MySqlCommand("UPDATE ich SET ch_endymd = @endymd, ch_gubun = @gubun, ch_etc9 = @etc9, ch_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), ch_upuser = @upuser WHERE ch_auto = @auto", pelnodexModCommon.modCommon.myCon)
            cmd.Parameters.AddWithValue("@endymd", chR.Endymd)
            cmd.Parameters.AddWithValue("@gubun", chR.Gubun)
            cmd.Parameters.AddWithValue("@etc9", chR.Etc9)
            cmd.Parameters.AddWithValue("@upuser", pelnodexModCommon.modCommon.USERNAME)
            cmd.Parameters.AddWithValue("@auto", chAuto)
            cmd.ExecuteNonQuery()
        End Using

        ' Reading the row again lets the log row hold the stored values, including the new update
        ' time.
        modExchange.chReadFromAuto(chR, chAuto)
        modExchange.chLogTableInsert(chR, "특정기간변경", CurrentUser.ID)
        Close()
        Return True
    End Function

    ''' <summary>
    ''' Takes the period and category from the form: an end year of 9000 or later is stored as empty
    ''' (open, ch_gubun '0'; else '1'). False after a message when the start is after the end.
    ''' </summary>
    Private Function specifyPeriodRead(ByRef chR As modExchange.chRecord) As Boolean
        With chR
            .Startymd = Format(dt_sYmd.Value, "yyyyMMdd")
            .Endymd = Format(dt_eYmd.Value, "yyyyMMdd")
            ' Both dates are fixed-width yyyyMMdd strings, so string order matches date order. The
            ' check runs before an open end is blanked, so a 9999 end never fails it.
            If Trim(.Startymd) > Trim(.Endymd) Then
                MsgBox("시작일자가 종료일자 보다 큽니다.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
                Return False
            End If
            If Strings.Left(.Endymd, 4) >= "9000" Then .Endymd = ""
            .Gubun = IIf(.Endymd = "", "0", "1")
            .Etc9 = com_SpecifyGubun.SelectedValue & ""
        End With
        Return True
    End Function

    Private Sub btn_mSave_Click(sender As Object, e As EventArgs) Handles btn_mSave.Click
        ' The return value is ignored here; a failed save only leaves the form open.
        Select Case specifyIndex
            Case "2"
                specifyPeriodUpdate()
            Case Else
                specifyPeriodInsert()
        End Select
    End Sub

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Close()
    End Sub
End Class
