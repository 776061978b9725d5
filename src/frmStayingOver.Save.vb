' Saves an outing or overnight-stay record from this form's date, time, contact and signature
' controls into the stayoverlist table, after checking the date rules and asking for confirmation
' where a rule can be waived. StaySave starts from SelectedStay, fills and validates the record,
' then runs either REPLACE INTO (when .Auto is 0) or UPDATE, and for Index "1" calls UpdateJr.
' UpdateJr drives jrUpdate over day ranges, and jrUpdate uses ddTableSeek to name its per-chart
' table. UpdateJr compares against SelectedStay, so it must run before StaySave overwrites
' SelectedStay at the end. The remaining helpers fill combo boxes, manage signature picture boxes
' and write rows to the me table for matching computers.
Option Strict Off
Option Explicit On

Imports fentaDex.ModExchange
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' The S, E and R pickers feed .Symd/.sTime, .Eymd/.eTime and .Rymd/.rTime; StaySave formats
    ''' the dates as yyyyMMdd and the times as HHmmss.
    ''' </summary>
    Friend WithEvents dt_RYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_RTime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_STime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txt_Reason As System.Windows.Forms.RichTextBox
    Friend WithEvents chk_Stayout As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dt_ETime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_EYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_SYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    ''' <summary>
    ''' StaySave copies each signature box that has an image into the record before saving.
    ''' </summary>
    Public WithEvents pic_GuardSign As System.Windows.Forms.PictureBox
    Public WithEvents pic_PatSign As System.Windows.Forms.PictureBox
    Friend WithEvents com_GuardianName As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Relation As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Stel As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Htel As DevComponents.DotNetBar.Controls.ComboBoxEx

    Private Sub stayComboSet(ByVal cmbObj As Object, ByVal FieldName As String, ByVal whereStr As String, Optional ByVal chart As String = "")
        Dim myTable As DataTable
        Dim dRow As DataRow
        Dim sqlStr As String
        myTable = New DataTable

        ' The list is cleared first, so repeated calls replace the items instead of appending to
        ' them.
        cmbObj.Items.Clear()
        sqlStr = ""
        sqlStr = sqlStr & vbLf & "SELECT DISTINCT " & FieldName & " AS field "
        sqlStr = sqlStr & vbLf & "FROM stayoverlist"
        sqlStr = sqlStr & vbLf & "WHERE " & whereStr & ""
        ' Rows whose sol_dc is '1' are always left out, whatever whereStr says.
        sqlStr = sqlStr & vbLf & "  AND sol_dc <> '1' "
        ' The sort is always by guardian name, even when FieldName is a different column.
        sqlStr = sqlStr & vbLf & "ORDER BY sol_guardianname ASC "

        myTable = ParamSelect(myCon, WSREC.DBDir, sqlStr, "@chart", chart)
        If myTable.Rows.Count > 0 Then
            For Each dRow In myTable.Rows
                cmbObj.Items.Add(dRow.Item("field"))
            Next
        End If
        myTable = Nothing
    End Sub

    ''' <summary>
    ''' Clears the box and refreshes it before the new image is shown.
    ''' </summary>
    Private Sub pictureBoxImageLoading(ByVal picObj As Object, ByVal tImage As Image)
        pictureBoxReset(picObj)
        pictureBoxImageLoad(picObj, tImage)
    End Sub
    Private Sub pictureBoxReset(ByVal picObj As Object)
        With picObj
            .Image = Nothing
            .Refresh()
        End With
    End Sub
    Private Sub pictureBoxImageLoad(ByVal picObj As Object, ByVal tImage As Image)
        With picObj
            .Image = tImage
            .Refresh()
        End With
    End Sub

    Private Sub pictureBoxFileLoad(ByVal picObj As Object, ByVal imageFile As String)
        With picObj
            .Load(imageFile)
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Returns True only if the signature file exists after the request; the box is cleared either
    ''' way.
    ''' </summary>
    Private Function signRequest(ByVal picObj As Object, ByVal signName As String) As Boolean
        pictureBoxReset(picObj)
        Dim imageFile As String = BasePath & "\tmp\" & signName & ".jpg"
        ' An old file is deleted first, so a leftover image is never taken as a new signature.
        If Dir(imageFile) <> "" Then Kill(imageFile)
        DllReflection("pelnodexEMRAuth.dll", "clsEMRAuth").EMRSignRequest(imageFile, BasePath)
        If Trim(imageFile) = "" Or Dir(imageFile) = "" Then
            signRequest = False
        Else
            ' The image is drawn from a copy of the file bitmap, so the file is released when
            ' Using ends and the next request can delete it.
            Using myImage As Bitmap = New Bitmap(imageFile)
                pictureBoxImageLoad(picObj, New Bitmap(myImage))
            End Using
            signRequest = True
        End If
    End Function

    ''' <summary>
    ''' Returns False when a check fails or the user answers No; when formClose is True, a
    ''' successful save also closes the form.
    ''' </summary>
    Private Function StaySave(Optional ByVal formClose As Boolean = True) As Boolean
        Dim sqlStr As String
        Dim etmStr As String
        Dim eymdstr As String
        Dim dayAfterStartStr As String
        Dim saveMsg As Boolean
        ' Starting from SelectedStay carries over the fields the form does not edit, such as Auto,
        ' Chart, Saup, AdmissionDate and the patient fields.
        Dim nsolR As stayOverListRecord = SelectedStay
        With nsolR
            .Index = "0"
            If chk_Stayout.Checked Then .Index = "1"
            .Symd = Format(dt_SYmd.Value, "yyyyMMdd")
            .sTime = Format(dt_STime.Value, "HHmmss")
            .guardianName = Trim(com_GuardianName.Text)
            .Relation = Trim(com_Relation.Text)
            .Tel = Trim(com_Htel.Text)
            .hpTel = Trim(com_Stel.Text)
            .Reason = GetStr(txt_Reason.Text)
            .Eymd = Format(dt_EYmd.Value, "yyyyMMdd")
            .eTime = Format(dt_ETime.Value, "HHmmss")
            .Rymd = Format(dt_RYmd.Value, "yyyyMMdd")
            .rTime = Format(dt_RTime.Value, "HHmmss")
            .Doctor = Trim(com_Doctor.Text)
            .Nurse = Trim(txt_Nurse.Text)
            .Damdang = Trim(txt_Charge.Text)

            ' Start date plus 7 days; myVal and the "0000-00-00" format turn yyyyMMdd into text
            ' that DateAdd can parse.
            eymdstr = Format(DateAdd("d", 7, Format(myVal(.Symd), "0000-00-00")), "yyyyMMdd")
            '외출
            If Trim(.Symd) > Trim(.Eymd) Then
                Msg("외출/외박시작일자가 종료일자보다 큽니다.!!")
                StaySave = False
                Exit Function
            End If

            If Trim(.Symd) > Trim(.Rymd) Then
                Msg("외출/외박일자가 귀원일자보다 큽니다.!!")
                StaySave = False
                Exit Function
            End If

            ' Both values are 14-character date+time strings. For example, a start at 093000 and
            ' an end at 080000 on the next day give an end string below the one-day mark, so the
            ' period counts as under 24 hours.
            etmStr = .Eymd + .eTime
            dayAfterStartStr = Format(DateAdd("d", 1, Format(myVal(.Symd), "0000-00-00")), "yyyyMMdd") + .sTime
            Select Case Trim(.Index)
                Case "1"
                    If .Symd = .Eymd Then
                        Msg("외박은 동일한 일자로 등록할 수 없습니다.!!")
                        StaySave = False
                        Exit Function
                    End If
                    ' For Index "1", a period under 24 hours is only a warning, and answering No
                    ' cancels the save.
                    If Trim$(etmStr) < Trim$(dayAfterStartStr) Then
                        If Msg("외박 시간이 24시간미만입니다. 그래도 계속 하시겠습니까?", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                            StaySave = False
                            Exit Function
                        End If
                    End If
                Case Else
                    ' For any other Index, the period must be strictly under 24 hours; exactly 24
                    ' hours is rejected.
                    If Trim$(etmStr) >= Trim$(dayAfterStartStr) Then
                        Msg("외출인경우 기간이 24시간 미만이어야합니다.!!")
                        StaySave = False
                        Exit Function
                    End If
            End Select

            ' An end date more than 7 days after the start asks for confirmation, and the default
            ' button is No.
            If Trim(.Eymd) > Trim(eymdstr) Then
                If MsgBox(" 외박기간이 일주일을 초과합니다.!!" & vbCrLf & " 그래도 계속 하시겠습니까?", vbYesNo + vbDefaultButton2, "샘 플 회 사 (주)") = MsgBoxResult.No Then
                    StaySave = False
                    Exit Function
                End If
            End If
            ' eymdstr is reused here as start plus one month. A return date of "99991231" is
            ' exempt from this limit, and any other return date past the limit is rejected.
            eymdstr = Format(DateAdd("m", 1, Format(myVal(.Symd), "0000-00-00")), "yyyyMMdd")
            If Trim(.Rymd) <> "99991231" And Trim(.Rymd) > Trim(eymdstr) Then
                Msg(" 귀원일자를 잘 못 입력하였습니다.!!")
                StaySave = False
                Exit Function
            End If

            ' After the check above, Rymd is either no later than the one-month limit or
            ' "99991231". Check stays "0" only when Rymd equals the limit exactly or is
            ' "99991231"; otherwise it is "2" if chk퇴원 is checked and "1" if not.
            .Check = "0"
            If Trim(.Rymd) < Trim(eymdstr) Then
                .Check = If(chk퇴원.Checked = True, "2", "1")
            End If
            ' Signature images are copied into new Bitmaps. A box without an image leaves the
            ' value that came from SelectedStay.
            If pic_PatSign.Image IsNot Nothing Then
                .patSign = New Bitmap(pic_PatSign.Image)
            End If
            If pic_GuardSign.Image IsNot Nothing Then
                .guardSign = New Bitmap(pic_GuardSign.Image)
            End If
            If pic_DoctorSign.Image IsNot Nothing Then
                .doctorSign = New Bitmap(pic_DoctorSign.Image)
            End If
            If pic_NurseSign.Image IsNot Nothing Then
                .nurseSign = New Bitmap(pic_NurseSign.Image)
            End If
            If pic_ChargeSign.Image IsNot Nothing Then
                .damdangSign = New Bitmap(pic_ChargeSign.Image)
            End If

            ' A new row sends sol_auto as NULL and then reads the key back with solAutoSeek, using
            ' chart, admission date and start date, so the next save on this record takes the
            ' UPDATE branch.
            If .Auto = 0 Then
                sqlStr = " REPLACE INTO stayoverlist "
                sqlStr &= vbLf & " ( sol_auto, sol_itauto, sol_index, sol_check, sol_saup, sol_chart, sol_ibymd, sol_symd, sol_stime, sol_eymd, sol_etime, sol_rymd, sol_rtime, sol_suname, sol_sex, "
                sqlStr &= vbLf & " sol_age, sol_bscode, sol_guardianname, sol_relation, sol_tel, sol_hptel, sol_patsign, sol_guardsign, sol_reason, sol_doctor, sol_nurse, sol_damdang, "
                sqlStr &= vbLf & " sol_doctorsign, sol_nursesign, sol_damdangsign, sol_dc, sol_indate, sol_update, sol_dcdate, sol_inuser, sol_upuser, sol_dcuser, sol_insign, sol_upsign, "
                sqlStr &= vbLf & " sol_dcsign, sol_incert, sol_upcert, sol_dccert, sol_etc1, sol_etc2, sol_etc3, sol_etc4, sol_etc5 ) "
                sqlStr &= vbLf & " VALUES ( "
                sqlStr &= vbLf & " NULL, " & .itAuto & ", '" & .Index & "', '" & .Check & "', '" & .Saup & "', '" & .Chart & "', '" & .AdmissionDate & "', '" & .Symd & "', '" & .sTime & "', "
                sqlStr &= vbLf & " '" & .Eymd & "', '" & .eTime & "', '" & .Rymd & "', '" & .rTime & "', '" & .Suname & "', '" & .Sex & "', '" & .Age & "', '" & .bsCode & "', "
                sqlStr &= vbLf & " '" & SqlText(.guardianName) & "', '" & SqlText(.Relation) & "', '" & SqlText(.Tel) & "', '" & SqlText(.hpTel) & "', " & Blob_To_Str(Image2Byte(.patSign)) & ", " & Blob_To_Str(Image2Byte(.guardSign)) & ", "
                sqlStr &= vbLf & " '" & SqlText(.Reason) & "', '" & SqlText(.Doctor) & "', '" & SqlText(.Nurse) & "', '" & SqlText(.Damdang) & "', " & Blob_To_Str(Image2Byte(.doctorSign)) & ", " & Blob_To_Str(Image2Byte(.nurseSign)) & ", "
                ' The insert sets sol_dc to '0', stamps sol_indate with the server clock as
                ' yyyyMMddHHmmss and records the current user; sol_etc1 is '1' here and in the
                ' update.
                sqlStr &= vbLf & " " & Blob_To_Str(Image2Byte(.damdangSign)) & ", '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & CurrentUser.ID & "', '', '', "
                sqlStr &= vbLf & " NULL, NULL, NULL, '', '', '', '1', '', '', '', '' ) "

                My_EXECUTE(myCon, sqlStr)
                .Auto = solAutoSeek(.Chart, .AdmissionDate, .Symd)
            Else
                ' The update rewrites every field the form edits and all five signature blobs,
                ' keyed by sol_auto. Chart, admission date and patient columns are not changed.
                sqlStr = " UPDATE stayoverlist SET "
                sqlStr &= vbLf & " sol_index = '" & .Index & "', "
                sqlStr &= vbLf & " sol_check = '" & .Check & "', "
                sqlStr &= vbLf & " sol_symd = '" & .Symd & "', "
                sqlStr &= vbLf & " sol_stime = '" & .sTime & "', "
                sqlStr &= vbLf & " sol_eymd = '" & .Eymd & "', "
                sqlStr &= vbLf & " sol_etime = '" & .eTime & "', "
                sqlStr &= vbLf & " sol_rymd = '" & .Rymd & "', "
                sqlStr &= vbLf & " sol_rtime = '" & .rTime & "', "
                sqlStr &= vbLf & " sol_guardianname = '" & SqlText(.guardianName) & "', "
                sqlStr &= vbLf & " sol_relation = '" & SqlText(.Relation) & "', "
                sqlStr &= vbLf & " sol_tel = '" & SqlText(.Tel) & "', "
                sqlStr &= vbLf & " sol_hptel = '" & SqlText(.hpTel) & "', "
                sqlStr &= vbLf & " sol_reason = '" & SqlText(.Reason) & "', "
                sqlStr &= vbLf & " sol_doctor = '" & SqlText(.Doctor) & "', "
                sqlStr &= vbLf & " sol_nurse = '" & SqlText(.Nurse) & "', "
                sqlStr &= vbLf & " sol_damdang = '" & SqlText(.Damdang) & "', "
                sqlStr &= vbLf & " sol_etc1 = '1', "
                sqlStr &= vbLf & " sol_patsign = " & Blob_To_Str(Image2Byte(.patSign)) & ", "
                sqlStr &= vbLf & " sol_guardsign = " & Blob_To_Str(Image2Byte(.guardSign)) & ", "
                sqlStr &= vbLf & " sol_doctorsign = " & Blob_To_Str(Image2Byte(.doctorSign)) & ", "
                sqlStr &= vbLf & " sol_nursesign = " & Blob_To_Str(Image2Byte(.nurseSign)) & ", "
                sqlStr &= vbLf & " sol_damdangsign = " & Blob_To_Str(Image2Byte(.damdangSign)) & ", "
                sqlStr &= vbLf & " sol_upuser = '" & CurrentUser.ID & "', "
                sqlStr &= vbLf & " sol_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
                sqlStr &= vbLf & " WHERE sol_auto = " & .Auto & " "

                My_EXECUTE(myCon, sqlStr)
            End If
            ' Only Index "1" updates the day records. The range ends at Rymd when Check is "1" and
            ' at Eymd for any other Check.
            Select Case Trim(.Index & "")
                Case "1"
                    Select Case Trim(.Check & "")
                        Case "1"
                            UpdateJr(nsolR, .Rymd)
                        Case Else
                            UpdateJr(nsolR, .Eymd)
                    End Select
            End Select

            If saveMsg = True Then messageSending(nsolR)

            ' Close is called before SelectedStay is reassigned, so code that runs while the form
            ' closes still sees the previous values.
            If formClose = True Then Me.Close()
        End With
        ' SelectedStay is updated only after UpdateJr has compared the new record with the old
        ' one.
        SelectedStay = nsolR
        StaySave = True
    End Function

    ''' <summary>
    ''' Fills the days from the new start up to endYmd, with endYmd excluded. If the start moved
    ''' later or the end moved earlier than in SelectedStay, the days that were dropped are passed
    ''' again with notStay True, which prevents jrInsert and passes the flag to jrExistSeek.
    ''' </summary>
    Private Sub UpdateJr(ByVal nsolR As stayOverListRecord, ByVal endYmd As String)
            jrUpdate(nsolR.Saup, nsolR.Chart, nsolR.Symd, endYmd, nsolR.AdmissionDate, nsolR.Kwamok)
            If Trim(nsolR.Symd) > Trim(SelectedStay.Symd) Then
                jrUpdate(nsolR.Saup, nsolR.Chart, SelectedStay.Symd, nsolR.Symd, nsolR.AdmissionDate, nsolR.Kwamok, True)
            End If
        If Trim(endYmd) < Trim(SelectedStay.Eymd) Then jrUpdate(nsolR.Saup, nsolR.Chart, endYmd, SelectedStay.Eymd, nsolR.AdmissionDate, nsolR.Kwamok, True)
    End Sub

    ''' <summary>
    ''' Builds one notice text and writes it as a row in the me table for every computer whose
    ''' computer_bigo starts with 03, 04 or 05, with COMNAME as sender and me_chk '0'.
    ''' </summary>
    Private Sub messageSending(ByVal nsolR As stayOverListRecord)
        Dim myTable As DataTable
        Dim dRow As DataRow
        Dim sqlStr As String
        Dim comStr As String
        Dim sendStr As String
        Dim tmStr As String
        Dim sinStr As String

        sendStr = ""
        sendStr = nsolR.Suname & "(" & nsolR.Chart & ") 님께서 "
        If Trim(nsolR.Index) = "0" Then
            sendStr &= "외출을 신청하셨습니다."
        Else
            sendStr &= "외박을 신청하셨습니다."
        End If
        sendStr &= vbCrLf & vbCrLf & "기간 : " & Format(Val(nsolR.Symd), "0000년 00월 00일") & " "
        ' Times are HHmmss; for example, "093000" gives Val("09") = 9, formatted as "09시 ", and
        ' Val("30") gives "30분".
        sendStr &= Format(Val(Microsoft.VisualBasic.Left(nsolR.sTime, 2)), "00시 ") & Format(Val(Mid(nsolR.sTime, 3, 2)), "00분") & "부터 "
        sendStr &= Format(Val(nsolR.Eymd), "0000년 00월 00일") & " " & Format(Val(Microsoft.VisualBasic.Left(nsolR.eTime, 2)), "00시 ")
        sendStr &= Format(Val(Mid(nsolR.eTime, 3, 2)), "00분") & "까지 "

        sqlStr = " SELECT * FROM computer "
        sqlStr &= " WHERE LEFT(computer_bigo, 2) IN ( '03', '04', '05' ) "
        myTable = My_SELECT(myCon, sqlStr)

        ' With no matching computers, nothing is written.
        If myTable.Rows.Count = 0 Then
            myTable = Nothing
            Exit Sub
        End If

        For Each dRow In myTable.Rows
            sinStr = Trim(dRow.Item("computer_name") & "")
            ' Each row's time text combines the clock with timeGetTime().
            tmStr = Format(DateTime.Now, "HH:mm:ss") & " " & timeGetTime()
            comStr = " REPLACE INTO me "
            comStr &= vbLf & " ( me_ymd, me_songsin, me_susin, me_time, me_neyong, me_chk ) "
            comStr &= vbLf & " VALUES ( "
            comStr &= vbLf & " '" & Format(DateTime.Now, "yyyyMMdd") & "', '" & COMNAME & "', '" & sinStr & "', '" & tmStr & "', '" & SqlText(sendStr) & "', '0' ) "
            My_EXECUTE(myCon, comStr)
        Next
        myTable = Nothing
    End Sub

    ''' <summary>
    ''' A numeric chart is raised to the next multiple of 1000 strictly above it and padded to 8
    ''' digits: 1234 gives "d00002000", and 3000 gives "d00004000". Hanbang uses the "hd" prefix,
    ''' and a non-numeric chart is used unchanged.
    ''' </summary>
    Private Function ddTableSeek(ByVal Chart As String, Optional ByVal Hanbang As Boolean = False) As String
        Dim tChart As String
        If IsNumeric(Chart) Then
            tChart = (CLng(Chart) \ 1000 + 1) * 1000
            tChart = Format(myVal(tChart), "00000000")
        Else
            tChart = Chart
        End If
        If Hanbang = True Then
            ddTableSeek = "hd" & tChart
        Else
            ddTableSeek = "d" & tChart
        End If
    End Function

    ''' <summary>
    ''' Kwamok picks the table and directory set, and the per-chart history table is created if
    ''' needed. Each day from Symd up to Eymd, with Eymd excluded, is then checked, and a day is
    ''' inserted when it is absent and notStay is False.
    ''' </summary>
    Private Function jrUpdate(ByVal Saup As String, ByVal Chart As String, ByVal Symd As String, ByVal Eymd As String, ByVal Ibymd As String, ByVal Kwamok As String, Optional ByVal notStay As Boolean = False) As Boolean
        Dim jrYyyy As String
        Dim recYyyy As String
        Dim tYmd As String
        Dim ddTable As String
        Dim jrTable As String
        Dim jrDir As String
        Dim jrFlag As Boolean

        jrTable = ""
        recYyyy = ""
        jrFlag = False
        ' This is a textual comparison, so two-digit codes from "80" to "99" select hjinryo under
        ' MisDir.
        If Trim(Kwamok) >= "80" Then jrFlag = True
        jrTable = "jinryo"
        jrDir = WSREC.JinryoDir & Saup
        If jrFlag = True Then
            jrTable = "hjinryo"
            jrDir = WSREC.MisDir & Saup
        End If
        ddTable = ddTableSeek(Chart, jrFlag)
        TableCreate(myCon, "history", WSREC.DBDir, ddTable)
        tYmd = Symd
        Do While Trim(tYmd) < Trim(Eymd)
            jrYyyy = "jr" & Microsoft.VisualBasic.Left(tYmd, 6)
            ' recYyyy remembers the last month, so TableCreate runs once per month the range
            ' touches.
            If Trim(recYyyy) <> Trim(jrYyyy) Then
                TableCreate(myCon, jrTable, jrDir, jrYyyy)
                recYyyy = Trim(jrYyyy)
            End If
            ' Errors from the existence check or the insert are ignored for that day, and normal
            ' error handling is restored before the next day.
            On Error Resume Next
            If jrExistSeek(jrDir, jrYyyy, ddTable, Saup, "1", Chart, tYmd, notStay) = True Then
            ElseIf notStay = False Then
                jrInsert(jrDir, jrYyyy, ddTable, Saup, "1", Chart, Ibymd, tYmd)
            End If
            On Error GoTo 0
            ' Advances one calendar day through DateAdd, so month and year ends roll over
            ' correctly.
            tYmd = Format(DateAdd("d", 1, Format(Int(tYmd), "0000-00-00")), "yyyyMMdd")
        Loop
    End Function

    ''' <summary>
    ''' Escapes the text for a MySQL string literal; appending "" turns Nothing into an empty string
    ''' first.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value & "")
    End Function

End Class
