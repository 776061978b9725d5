' Lists patients' outings and overnight stays from the stayoverlist table in a spread sheet,
' filtered by start-date range, ward, stay kind and the codes picked in the type and jinchal
' combos. Environment_Setting fills the combos and sets the ward default from ExUsrR, so it runs
' before searching. mSearch builds one SQL string, runs it through modCommon.My_SELECT and writes
' one sheet row per record. mPrint and mExcel output whatever mSearch last put on the sheet, and a
' double click on a row opens frmStayingOver for the key held in that row's "Auto" column.
Imports pelnodexVarSetup
Imports pelnodexModCommon
Imports pelnodexModComSpread

Public Class frmStayingOverList

    ''' <summary>
    ''' Set by the caller; Environment_Setting reads Bu and Jinchal from it to preset the ward
    ''' combo, and stayOverShow hands it to the detail form as CurrentUser.
    ''' </summary>
    Public ExUsrR As clsVarSetup.userRecord

    Private Sub frmStayingOverList_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each load puts the form at the top-left of the screen with a fixed 1280 by 930 size.
        Me.DesktopLocation = New Point(0, 0)
        Me.Size = New Size(1280, 930)
    End Sub

#Region "메뉴 구현"
    Public Sub mNew()

    End Sub

    Public Sub mSearch()
        Dim dtList As New DataTable
        Dim dtListQuery As String
        Dim dtStartYmdTime As Date, dtEndYmdTime As Date
        Dim DifTotalMinutes As Long, DifHour As Long, difMinute As Long

        Dim StationCode As String = ""
        Dim stayRec As stayOverListRecord
        Dim liRow As Integer = 0
        Dim Yuhyung As String, jinchal As String

        ' The code is the first two characters of the combo text, so "05 의급" gives "05"; the
        ' "▒전체▒" item has a non-numeric prefix, becomes empty and adds no type filter.
        Yuhyung = Microsoft.VisualBasic.Left(cmbYuhyung.Text, 2)
        If IsNumeric(Yuhyung) = False Then
            Yuhyung = ""
        End If
        ' Unlike Yuhyung this prefix is not checked for digits; any value other than empty or "99"
        ' becomes a filter later.
        jinchal = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)

        '병동외출 입실
        Dim S_Station As String
        S_Station = com_bydong.SelectedValue
        If Trim(S_Station) <> "" Then
            ' stationSeek turns the selected ward into the text placed inside the IN list below; a
            ' blank selection leaves StationCode empty and skips the ward filter.
            StationCode = stationSeek(S_Station)
        End If

        Dim sprSheet As FarPoint.Win.Spread.SheetView
        sprSheet = spr_StayingOver.ActiveSheet
        With sprSheet
            ' The sheet is cleared before the query runs, so an empty result leaves an empty sheet
            ' rather than the previous rows.
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        ' Besides each stay row, the query derives index_name (sol_index 0 is an outing, anything
        ' else an overnight stay), check_name ("1" returned, "2" discharged, otherwise "..."),
        ' yuhyung from the latest ich row for the same chart and admission starting on or before
        ' sol_symd with ch_jabo below '1', and jinchal from the it row matched by sol_itauto.
        dtListQuery = "" &
                " SELECT *, (case when sol_index = 0 then '외출' else '외박' end) as index_name, 
(case when sol_check = '1' then '귀원' when sol_check = '2' then '퇴원' else '...' end) as check_name, 
(SELECT ch_yuhyung FROM ich WHERE ch_chart = sol_chart AND ch_ibymd = sol_ibymd AND ch_startymd <= sol_symd AND ch_jabo < '1' ORDER BY ch_startymd DESC LIMIT 1) yuhyung,
(SELECT it_jinchal FROM it WHERE it_auto = sol_itauto) jinchal
FROM stayoverlist 
WHERE sol_chart <> ''
And sol_symd >= '{0}' 
And sol_symd <= '{1}' "

        ' Both bounds use yyyyMMdd, the form sol_symd is compared in, so the text comparison acts
        ' as an inclusive date range.
        dtListQuery = String.Format(dtListQuery, dt_sYmd.Value.ToString("yyyyMMdd"), dt_eYmd.Value.ToString("yyyyMMdd"))

        ' rb_sort1 adds no condition and so lists both kinds; mPrint prints the same choice as its
        ' category label.
        If rb_sort2.Checked = True Then
            dtListQuery += " And sol_index = '0' "
        ElseIf rb_sort3.Checked Then
            dtListQuery += "  AND sol_index = '1' "
        End If

        ' LEFT(sol_bscode, 3) is the ward part of the room code, the same first three characters
        ' shown before the first slash in the room column.
        If Trim(StationCode) <> "" Then
            dtListQuery += String.Format(" AND LEFT(sol_bscode, 3) IN ({0}) ",
                                    StationCode)
        End If
        If Trim(jinchal) <> "" Then
            ' "99" is treated the same as no selection.
            If jinchal <> "99" Then
                dtListQuery += String.Format(" AND (SELECT it_jinchal FROM it WHERE it_auto = sol_itauto) = '{0}' ", jinchal.Replace("'", "''"))
            End If
        End If

        ' Rows whose sol_dc is '1' never appear, whatever the other filters.
        dtListQuery += " AND sol_dc <> '1' "

        If Yuhyung <> "" Then
            ' HAVING is used because yuhyung is a column alias from the subquery, which a WHERE
            ' clause cannot reference.
            dtListQuery += String.Format(" HAVING yuhyung = '{0}' ", Yuhyung)
        End If

        dtListQuery += "ORDER BY sol_symd ASC, sol_chart ASC "

        dtList = modCommon.My_SELECT(modCommon.myCon, dtListQuery, modCommon.WSREC.DBDir)
        '외출입실 list가 비어 있다면
        If dtList.Rows.Count = 0 Then
            ' The sheet was already cleared above, so an empty result simply leaves it empty.
            dtList = Nothing
            Exit Sub
        End If

        With spr_StayingOver.ActiveSheet
            ' Rows are allocated once up front so each index written in the loop already exists.
            .RowCount = dtList.Rows.Count
            For liRow = 0 To dtList.Rows.Count - 1
                ' solReadFromRs fills the record from the row's own columns; the query-derived
                ' fields are read separately just below.
                stayRec = solReadFromRs(dtList.Rows(liRow), False)
                Yuhyung = Trim(dtList.Rows(liRow)("yuhyung") & "")
                jinchal = Trim(dtList.Rows(liRow)("jinchal") & "")
                stayRec.indexName = Trim(dtList.Rows(liRow)("index_name") & "")
                stayRec.checkName = Trim(dtList.Rows(liRow)("check_name") & "")

                ' Check is compared as text, so "1" and "2" both pass while an empty or "0" check
                ' skips the return-time math. The same test guards the columns written from these
                ' values, so a skipped row never shows another row's duration.
                If Trim(stayRec.Check) >= "1" Then
                    ' Format with "0000-00-00" turns an eight-digit yyyyMMdd number into a dashed
                    ' date, and "00:00:00" pads a time so 93000 becomes 09:30:00 before CDate
                    ' parses the text.
                    dtStartYmdTime = CDate(Format(myVal(stayRec.Symd), "0000-00-00") &
                                            " " & Format(myVal(stayRec.sTime), "00:00:00"))
                    dtEndYmdTime = CDate(Format(myVal(stayRec.Rymd), "0000-00-00") &
                                            " " & Format(myVal(stayRec.rTime), "00:00:00"))
                    ' Duration is computed for every row that shows a return date (check "1" or later).
                    ' Example: from 20170801 093000 to 20170802 110000 is 1530 minutes, which gives
                    ' 25 hours and 30 minutes and shows as "25:30".
                    DifTotalMinutes = DateDiff("n", dtStartYmdTime, dtEndYmdTime)
                    DifHour = DifTotalMinutes \ 60
                    difMinute = DifTotalMinutes Mod 60
                End If

                ' Cells are found by column name through Columns(...).Index, so every named column
                ' must exist in the sheet, though its position may change.
                .Cells(liRow, .Columns("차트번호").Index).Value = stayRec.Chart
                .Cells(liRow, .Columns("수진자명").Index).Value = stayRec.Suname
                .Cells(liRow, .Columns("성").Index).Value = stayRec.Sex
                .Cells(liRow, .Columns("나이").Index).Value = stayRec.Age
                .Cells(liRow, .Columns("유형").Index).Value = Yuhyung
                CellX(spr_StayingOver.ActiveSheet, liRow, "진").Value = jinchal
                .Cells(liRow, .Columns("입원일자").Index).Value = Format(myVal(stayRec.AdmissionDate), "0000-00-00")
                ' The room code is split into 3, 4 and 2 characters, so "ABC1234XY" shows as
                ' "ABC/1234/XY".
                .Cells(liRow, .Columns("병실").Index).Value = Microsoft.VisualBasic.Left(stayRec.bsCode, 3) + "/" + Microsoft.VisualBasic.Mid(stayRec.bsCode, 4, 4) + "/" + Microsoft.VisualBasic.Mid(stayRec.bsCode, 8, 2)

                .Cells(liRow, .Columns("외출외박").Index).Value = stayRec.indexName
                ' Overnight stays are shown in blue and returned or discharged rows get a red
                ' status, so both stand out from plain outings.
                If Trim(stayRec.Index) = "1" Then
                    .Cells(liRow, .Columns("외출외박").Index).ForeColor = Color.Blue
                End If
                .Cells(liRow, .Columns("상태").Index).Value = stayRec.checkName
                If Trim(stayRec.Check) >= "1" Then
                    .Cells(liRow, .Columns("상태").Index).ForeColor = Color.Red
                End If
                .Cells(liRow, .Columns("외출/외박시작일자").Index).Value = Format(myVal(stayRec.Symd), "0000-00-00") & " " & Format(myVal(stayRec.sTime), "00:00:00")
                If Trim(stayRec.Check) >= "1" Then
                    ' Hours use thousands grouping and minutes two digits, so 1000 hours and 5
                    ' minutes shows as "1,000:05".
                    .Cells(liRow, .Columns("외출/외박귀원일자").Index).Value = Format(myVal(stayRec.Rymd), "0000-00-00") & " " & Format(myVal(stayRec.rTime), "00:00:00")
                    '소요시간
                    .Cells(liRow, .Columns("소요시간").Index).Value = Format(DifHour, "#,##0") & ":" & Format(difMinute, "00")
                End If
                .Cells(liRow, .Columns("사유").Index).Value = stayRec.Reason
                ' This key is what the double-click handler reads to open the detail form.
                .Cells(liRow, .Columns("Auto").Index).Value = stayRec.Auto
                ' Each row height is refit to its content, such as a long reason.
                .Rows(liRow).Height = .Rows(liRow).GetPreferredHeight
            Next
        End With
        dtList = Nothing

    End Sub

    Public Sub mSave()

    End Sub

    Public Sub mDelete()

    End Sub

    ''' <summary>
    ''' The header text uses Spread print codes: /l, /c and /r position text, /fn and /fz set font
    ''' and size, /n breaks the line, /p and /pc insert page number and page count.
    ''' </summary>
    Public Sub mPrint()
        '출력물 설정
        Dim MyInfo As New FarPoint.Win.Spread.PrintInfo     '출력설정 변수
        Dim MyMargin As New FarPoint.Win.Spread.PrintMargin '마진설정 변수

        Dim strTitle As String = "", strFoot As String = ""
        Dim sToday As String = "", prtDateG As String = ""
        Dim prtGubun As String = ""

        Dim vTFont As String = "", vFont As String = ""

        sToday = Format(Now, "yyyy년 MM월 dd일")
        prtDateG = Format(dt_sYmd.Value, "yyyy년 MM월 dd일") & " ~ " & Format(dt_eYmd.Value, "yyyy년 MM월 dd일")
        vTFont = "/c/fn""돋움""/fz""16""/fb0/fu0/fs1/f1"
        vFont = "/l/fn""돋움""/fz""10""/fb0/fu0/fs1/f1"
        If rb_sort1.Checked = True Then
            prtGubun = "전체"
        ElseIf rb_sort2.Checked = True Then
            prtGubun = "외출"
        ElseIf rb_sort3.Checked = True Then
            prtGubun = "외박"
        End If

        strTitle = vTFont & "외출/외박 리스트" & "/n /n"
        ' The footer string is appended to the header, so the title and the print-date, category
        ' and period line all print at the top of each page.
        strFoot = vFont & "/l출력일자 : " & sToday & _
                    "/c외출/외박구분 : " & prtGubun & "          조회기간 : " & prtDateG & _
                    "/rPage: /p///pc/n"

        'Header/Footer 설정
        MyInfo.Header = strTitle & strFoot

        'Margin 설정
        MyMargin.Left = 50
        MyMargin.Right = 0
        MyMargin.Top = 50
        MyMargin.Bottom = 10

        ''Print Setting
        MyInfo.PrintType = FarPoint.Win.Spread.PrintType.All
        MyInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        MyInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Show
        MyInfo.UseSmartPrint = True
        MyInfo.ShowGrid = True
        MyInfo.ShowShadows = False
        MyInfo.Margin = MyMargin

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' PrintInfo is attached only after the dialog is confirmed, so a cancel prints
            ' nothing; it prints on the printer chosen there.
            MyInfo.Printer = PrintDialog1.PrinterSettings.PrinterName
            Me.spr_StayingOver.Sheets(0).PrintInfo = MyInfo
            Me.spr_StayingOver.PrintSheet(0)
        End If
    End Sub

    Public Sub mExcel()
        Dim cp As String = ""
        ' The sheet is unprotected so the clip operations below and the save can write to it.
        spr_StayingOver.Sheets(0).Protect = False

        Dim l As Integer
        ' Each selected range is read as clip text and written back into the same cells.
        For l = 0 To spr_StayingOver.Sheets(0).SelectionCount - 1
            Dim s As FarPoint.Win.Spread.Model.CellRange = spr_StayingOver.Sheets(0).GetSelection(l)
            cp = spr_StayingOver.Sheets(0).GetClip(s.Row, s.Column, s.RowCount, s.ColumnCount)
            spr_StayingOver.Sheets(0).Protect = False
            spr_StayingOver.Sheets(0).SetClip(s.Row, s.Column, s.RowCount, s.ColumnCount, cp)
        Next

        Dim SpreadExcelSave As New System.Windows.Forms.SaveFileDialog

        SpreadExcelSave.Title = "외출외박리스트 엑셀저장"
        SpreadExcelSave.FileName = "외출외박리스트" ' 파일이름
        SpreadExcelSave.Filter = "Excel Files (*.xlsx)|*.xlsx"
        SpreadExcelSave.FilterIndex = 2
        SpreadExcelSave.RestoreDirectory = True

        If SpreadExcelSave.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim MyStream As System.IO.Stream
            MyStream = SpreadExcelSave.OpenFile
            spr_StayingOver.Sheets(0).Protect = False
            Try
                ' SaveAsFiltered writes only rows not hidden by a filter, and UseOOXMLFormat
                ' writes the .xlsx form the dialog filter offers.
                spr_StayingOver.SaveExcel(MyStream, FarPoint.Excel.ExcelSaveFlags.SaveAsFiltered Or FarPoint.Excel.ExcelSaveFlags.UseOOXMLFormat)
            Finally
                ' Closing in Finally releases the file even if SaveExcel throws.
                MyStream.Close()
            End Try
        End If
    End Sub

    Public Sub mSetting()

    End Sub

#End Region

#Region "사용자 정의 함수"

    ''' <summary>
    ''' Reads ExUsrR.Bu and ExUsrR.Jinchal, so ExUsrR must be set before this runs.
    ''' </summary>
    Public Sub Environment_Setting()
        Me.dt_sYmd.Value = Now
        Me.dt_eYmd.Value = Now

        MCombox_Bsbase(com_bydong)
        MCombox_Saup(com_saup, lab_saup, False)
        MCombox_Jinchal(cmbJinchal, False)
        YuhyungComboSet()
        SpreadSetCursor(Me)
        ' A user with Bu "11" starts on the ward matching their Jinchal; "00" leaves the combo
        ' changeable, any other code locks it.
        If Trim(ExUsrR.Bu) = "11" Then
            com_bydong.SelectedValue = ExUsrR.Jinchal
            If ExUsrR.Jinchal <> "00" Then
                com_bydong.Enabled = False
            Else
                com_bydong.Enabled = True
            End If
        Else
            If com_bydong.Items.Count > 0 Then
                com_bydong.SelectedIndex = 0   '전체로 선택처리
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each item's two-digit prefix is the code mSearch sends; the first item's prefix is not
    ''' numeric and means no type filter.
    ''' </summary>
    Private Sub YuhyungComboSet()
        cmbYuhyung.Items.Clear()
        Me.cmbYuhyung.Items.Add("▒전체▒")
        Me.cmbYuhyung.Items.Add("04 보험")
        Me.cmbYuhyung.Items.Add("05 의급")
        Me.cmbYuhyung.Items.Add("06 일반")
        Me.cmbYuhyung.Items.Add("07 자보")
        Me.cmbYuhyung.Items.Add("08 산재")
        Me.cmbYuhyung.Items.Add("09 100%")
        Me.cmbYuhyung.SelectedIndex = 0
    End Sub

    Private Sub btn_mSearch_Click_1(sender As Object, e As EventArgs) Handles btn_mSearch.Click

        Call mSearch()

    End Sub

    Private Sub btn_mCancel_Click_1(sender As Object, e As EventArgs) Handles btn_mCancel.Click
        Call mNew()
    End Sub

    Private Sub btn_mPrint_Click_1(sender As Object, e As EventArgs) Handles btn_mPrint.Click
        Call mPrint()
    End Sub

    Private Sub btn_mExcel_Click_1(sender As Object, e As EventArgs) Handles btn_mExcel.Click
        Call mExcel()
    End Sub

    Private Sub btn_mExit_Click_1(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

#End Region

    Private Sub spr_StayingOver_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_StayingOver.CellDoubleClick
        Dim solAuto As Double = 0
        ' Double clicks on the column header are ignored.
        If e.ColumnHeader = True Then
            Exit Sub
        End If

        Dim liRow As Integer = 0
        With spr_StayingOver.ActiveSheet
            liRow = e.Row
            solAuto = 0
            If IsNumeric(.Cells(liRow, .Columns("Auto").Index).Value) Then
                solAuto = .Cells(liRow, .Columns("Auto").Index).Value
            End If
        End With

        ' A zero key means the Auto cell was empty or not numeric, so no form opens.
        If solAuto = 0 Then
            Exit Sub
        End If

        Call stayOverShow(solAuto)

    End Sub

    Private Sub stayOverShow(solAuto As Double)
        Dim frmStay As New frmStayingOver
        frmStay.CurrentUser = ExUsrR

        frmStay.Left = 0
        frmStay.Top = 0

        ' The dialog opens only when staySetting returns True for this key; the list is not
        ' searched again after it closes, so changes show only on the next search.
        If frmStay.staySetting(solAuto, True) = True Then
            frmStay.ShowDialog()
        End If
        frmStay = Nothing
    End Sub

End Class
