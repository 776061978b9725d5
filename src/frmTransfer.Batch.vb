' Batch transfer on the transfer form moves every checked row of sprList0 to the room and date
' chosen in cmbJinchal and dtpYmd. For each row it looks for an existing bsh row at the target
' date. If none is found, it inserts one and writes an addorder notice; otherwise it updates that
' row. In both cases it then updates the related record, writes a log entry and exchanges data.
' Inputs stay disabled while the loop runs, and the list is reloaded afterwards. chkAllList turns
' batch mode on: it shows the batch panel and the Select column.
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmTransfer
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Writes one notice to addorder for the destination room, listing the source room and the
    ''' transfer date. RequestCall picks between the request text and a cancellation message.
    ''' </summary>
    Private Sub AddOrderSave(bshR As bshRecord, Index As String, RequestCall As Boolean)

        Dim ComputerTitle As String = "", SQL As String = "", Comments As String = ""

        ' Val turns an eight-digit Ymd into a number that the format splits into year, month and
        ' day with unit suffixes. An empty Ymd gives 0, which prints as zeros in every part.
        Comments = " 전과 요청 진료실 : " & jinchalMyungSeek(bshR.fromJinchal, bshR.Ymd, "") & vbCrLf & vbCrLf & " 전과일자 : " & Format(Val(bshR.Ymd), "0000년 00월 00일")
        Comments = Comments & vbCrLf & vbCrLf
        If RequestCall Then
            Comments = Comments & " 요청내용 : " & bshR.Request
        Else
            Comments = Comments & "전과를 취소하였습니다.!!"
        End If
        ' The computer list is looked up with code "06" for the destination room and stored in
        ' ad_etc1.
        ComputerTitle = clsCommon.Addorder_ComputerList("06", bshR.Jinchal)

        ' ad_auto is sent as NULL, so the database assigns the key, and each call adds a notice.
        SQL = " REPLACE INTO addorder "
        SQL = SQL & " ( ad_auto, ad_index, ad_chart, ad_ymd, ad_bscode, ad_jinchal, ad_chk, ad_time, ad_suname, ad_username, ad_message, ad_dc, ad_indate, ad_dcdate, "
        SQL = SQL & " ad_dcuser, ad_etc1, ad_etc2, ad_etc3, ad_etc4, ad_etc5 ) "
        SQL = SQL & " VALUES ( "
        SQL = SQL & " NULL, '" & SqlText(Index) & "', '" & SqlText(bshR.Chart) & "', '" & SqlText(bshR.Ymd) & "', '" & SqlText(bshR.bsCode) & "', '" & SqlText(bshR.Jinchal) & "', 'Y', '" & Format(Now, "HHmm") & "', '" & SqlText(bshR.Suname) & "', "
        SQL = SQL & " '" & SqlText(UserRecord.ID) & "', '" & SqlText(Comments) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(ComputerTitle) & "', '', '', '', '' ) "
        Call My_EXECUTE(myCon, SQL, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Batch mode changes which columns are shown, so the list is reloaded after the setting is
    ''' applied.
    ''' </summary>
    Private Sub chkAllList_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllList.CheckedChanged
        Call batchSetting()
        Call listLoad()
    End Sub

    Private Sub batchSetting()

        If chkAllList.Checked Then
            pnlBatch.Visible = True
            sprList0.Sheets(0).Columns("Select").Visible = True
        Else
            pnlBatch.Visible = False
            sprList0.Sheets(0).Columns("Select").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Locks or unlocks the date, filters, batch panel and main buttons together, so nothing
    ''' changes while a batch runs.
    ''' </summary>
    Private Sub controlEnabled(nEnabled As Boolean)

        chkAll.Enabled = nEnabled
        chkAllList.Enabled = nEnabled
        dtpYmd.Enabled = nEnabled
        pnlBatch.Enabled = nEnabled

        btnSave.Enabled = nEnabled
        btnDelete.Enabled = nEnabled
        btnCancel.Enabled = nEnabled
        btnPrint.Enabled = nEnabled

    End Sub

    Private Sub btnBatchSave_Click(sender As Object, e As EventArgs) Handles btnBatchSave.Click

        Dim tmpStr As String, tmpEymd As String

        Dim my_Ymd As String = Format(dtpYmd.Value, "yyyyMMdd")
        ' The room code is the first two characters of the combo text. Val below rejects an empty
        ' or non-numeric prefix.
        Dim my_Jinchal As String = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)

        Dim tmpBshR As bshRecord, RowCount As Integer, ProcesCount As Integer

        If Val(my_Jinchal) < 1 Then
            MsgBox("일괄변경 진료실을 선택하세요.!!", MsgBoxStyle.Information, "샘 플 메 디 컬 (주)")
            Exit Sub
        End If

        ProcesCount = 0       ' 진행 카운터 변수
        Bar.Visible = True    ' 프로그래스바 활성
        Bar.Value = 0         ' 프로그래스바 활성

        ' With EMRSIGN 1 the user must sign interactively. With 2 an automatic signature must
        ' already exist. Any other value saves without checking a signature.
        Select Case EMRSIGN
            Case 1
                If EMRSignRequest("Transfer", my_Ymd, UserRecord) <> True Then
                    Call Msg("사인을 하셔야 저장 할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
            Case 2
                If Val(EMRSignAuto) = 0 Then
                    Call Msg("사인을 하셔야 저장 할 수 있습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
        End Select

        Call controlEnabled(False)

        With sprList0.ActiveSheet
            ' RowCount is the number of rows through the last one holding data, and it is the
            ' progress denominator.
            RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            For j As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

                ProcesCount = ProcesCount + 1

                ' Column 0 is the check box, and its Tag carries the row's bshRecord.
                If .Cells(j, 0).Value = False Then Continue For

                If TypeOf .Cells(j, 0).Tag Is bshRecord Then

                    tmpBshR = .Cells(j, 0).Tag

                    ' Rows without a saved record are skipped, as are rows already at the target
                    ' date and room.
                    If tmpBshR.Auto = 0 Then Continue For
                    If Trim(tmpBshR.Ymd) = Trim(my_Ymd) AndAlso Trim(tmpBshR.Jinchal) = Trim(my_Jinchal) Then Continue For

                    tmpBshR.Auto = 0
                    ' The old room is kept in fromJinchal so that AddOrderSave can name it.
                    tmpBshR.fromJinchal = tmpBshR.Jinchal : tmpBshR.Jinchal = my_Jinchal
                    tmpBshR.Ymd = my_Ymd
                    tmpBshR.Gubun = "2"

                    ' Looks for a bsh row at the target date. Auto 0 means none exists, so a new
                    ' row is inserted below.
                    tmpBshR.Auto = bshAutoSeek(tmpBshR.itAuto, tmpBshR.Chart, tmpBshR.AdmissionDate, tmpBshR.Ymd, tmpBshR.Status)
                    If tmpBshR.Auto = 0 Then tmpBshR.Status = "0"

                    ' The end date is computed before either branch and passed to dataExchange.
                    tmpEymd = endDateSeek(tmpBshR.Chart, tmpBshR.AdmissionDate, tmpBshR.Teymd, tmpBshR.Ymd)

                    ' A new row gets status 1 if a request text exists, otherwise 0. A part-9 user
                    ' with a reply text moves it to status 2 and signs the reply. After the
                    ' insert, Auto is looked up again with status "0" before the notice is written
                    ' with index "30".
                    If tmpBshR.Auto = 0 Then
                        tmpBshR.Time = Format(Now, "HHmm")
                        tmpBshR.Status = "0" : If Trim(tmpBshR.Request) <> "" Then tmpBshR.Status = "1"
                        tmpBshR.reqSign = EMRSignAuto

                        tmpBshR.repSign = "0"
                        If Trim(UserRecord.Part) = "9" AndAlso Trim(tmpBshR.Reply) <> "" Then
                            tmpBshR.Status = "2" : tmpBshR.repSign = EMRSignAuto
                        End If

                        Call bshTableInsert(tmpBshR)
                        tmpBshR.Auto = bshAutoSeek(tmpBshR.itAuto, tmpBshR.Chart, tmpBshR.AdmissionDate, tmpBshR.Ymd, "0")

                        Call AddOrderSave(tmpBshR, "30", True)

                    Else
                        ' The existing row is overwritten with the target date and room and a
                        ' fresh request stamp. No addorder notice is written in this branch.
                        tmpBshR.Status = "0" : If Trim(tmpBshR.Request) <> "" Then tmpBshR.Status = "1"
                        tmpBshR.reqSign = EMRSignAuto

                        tmpBshR.repSign = "0"

                        tmpStr = " UPDATE bsh SET "
                        tmpStr = tmpStr & " bsh_ymd = '" & SqlText(tmpBshR.Ymd) & "', "
                        tmpStr = tmpStr & " bsh_bscode = '" & SqlText(tmpBshR.bsCode) & "', "
                        tmpStr = tmpStr & " bsh_jinchal = '" & SqlText(tmpBshR.Jinchal) & "', "
                        tmpStr = tmpStr & " bsh_time = '" & SqlText(tmpBshR.Time) & "', "
                        tmpStr = tmpStr & " bsh_sayu = '" & SqlText(tmpBshR.Sayu) & "', "
                        tmpStr = tmpStr & " bsh_status = '" & SqlText(tmpBshR.Status) & "', "
                        tmpStr = tmpStr & " bsh_request = '" & SqlText(tmpBshR.Request) & "', "
                        tmpStr = tmpStr & " bsh_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                        tmpStr = tmpStr & " bsh_upuser = '" & SqlText(UserRecord.ID) & "', "
                        tmpStr = tmpStr & " bsh_upsign = '" & SqlText(EMRSignAuto) & "', "
                        tmpStr = tmpStr & " bsh_reqdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                        tmpStr = tmpStr & " bsh_requser = '" & SqlText(UserRecord.ID) & "', "
                        tmpStr = tmpStr & " bsh_reqsign = '" & SqlText(tmpBshR.reqSign) & "' "
                        tmpStr = tmpStr & " WHERE bsh_auto = " & tmpBshR.Auto & " "
                        Call My_EXECUTE(myCon, tmpStr, WSREC.DBDir)
                    End If

                    ' These three steps run after either branch, using the row's new Auto, room
                    ' and date.
                    Call ItJinchalUpdate(tmpBshR.itAuto)
                    Call bshLogTableInsert(tmpBshR, "Transfer Note", UserRecord.ID)
                    Call dataExchange(tmpBshR, my_Ymd, tmpEymd, chkPRNExchange.Checked)

                    ' For example, 3 of 12 rows scanned gives 25. Skipped rows do not update the bar,
                    ' so it reaches 100 only when the last row is processed.
                    Bar.Value = ProcesCount / RowCount * 100

                End If

            Next j

        End With

        ' Inputs are unlocked and the bar hidden only after all rows are processed.
        controlEnabled(True)
        Bar.Visible = False

        Call listLoad()
    End Sub

    ''' <summary>
    ''' The PRN option only applies when exchange is on. Its checked state is what dataExchange
    ''' receives.
    ''' </summary>
    Private Sub chkExchange_CheckedChanged(sender As Object, e As EventArgs) Handles chkExchange.CheckedChanged
        chkPRNExchange.Enabled = chkExchange.Checked
    End Sub

End Class
