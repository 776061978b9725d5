Imports System.ComponentModel
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports fentaDex.modExchange
Partial Public Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class attach to these controls.
    ''' </summary>
    Friend WithEvents dt_ibYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txt_chart As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Writes one row into jrTbl in jdbName and one into ddTbl in WSREC.DBDir for a given day. Data
    ''' is gathered in order: the it/ich row covering Ymd, the doctor code from ibwonJinchalSeek,
    ''' then the latest wj and bh row for the chart. If any of these three is missing, it returns
    ''' False and nothing is written.
    ''' </summary>
    Private Function jrInsert(ByVal jdbName As String, ByVal jrTbl As String, ByVal ddTbl As String, ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As Boolean
        Dim sql As String
        Dim dt As DataTable
        Dim jrR As jrRecord = New jrRecord()

        jrR.Initialize()

        ' Decryptsql adds a decrypted it_jumin column aliased itjumin, which DecryptValue later
        ' decodes according to it_enctype.
        sql = " SELECT *, " + Decryptsql("it_jumin", "itjumin") & " FROM it, ich "
        sql = sql & " WHERE it_auto = ch_itauto "
        sql = sql & " AND it_chart = '" & Chart & "' "
        sql = sql & " AND it_ibymd = " & Ibymd & " "
        sql = sql & " AND ch_startymd <= '" & Ymd & "' "
        sql = sql & " AND ( ch_endymd = '' OR ( ch_endymd <> '' AND ch_endymd >= '" & Ymd & "' )) "
        sql = sql & " AND ch_jabo < '1' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            jrInsert = False
            Exit Function
        End If

        jrR.Auto = 0
        jrR.Saup = Trim(dt.Rows(0).Item("ch_saup") & "")
        jrR.Weibgu = "1"
        jrR.Chart = Chart
        jrR.Yuhyung = Trim(dt.Rows(0).Item("ch_yuhyung") & "")
        jrR.Jinchal = ibwonJinchalSeek(jrR.Chart, Ibymd, Ymd)
        ' A blank doctor code stops the function before any write, because both the jr and dd rows
        ' carry it.
        If Trim(jrR.Jinchal) = "" Then
            dt = Nothing
            jrInsert = False
            Exit Function
        End If

        ' Mid(Ymd, 7, 2) takes the day digits of a yyyyMMdd date. Chojae '7' is the value that
        ' jrExistSeek writes when notStay is False and reverts from when notStay is True.
        jrR.Dd = Mid(Ymd, 7, 2)
        jrR.Ymd = Ymd
        jrR.Chojae = "7"
        jrR.Yewe = "*"
        jrR.Time = Format(Now, "HHmm")
        jrR.Jy = ""
        jrR.Gongje = ""
        jrR.Gongsang = Trim(dt.Rows(0).Item("it_gongsang") & "")
        jrR.Toyak = 0
        jrR.Chong = 0
        jrR.Bon = 0
        jrR.Chung = 0
        jrR.Bigub = 0
        jrR.Gyobu = 0
        jrR.Chongto = 0
        jrR.Gigan = 0
        jrR.ChkTime = ""
        jrR.Username = CurrentUser.ID
        jrR.Suname = Trim(dt.Rows(0).Item("it_suname") & "")
        jrR.Jumin = DecryptValue(Trim(dt.Rows(0).Item("itjumin") & ""), Trim(dt.Rows(0).Item("it_enctype") & ""))
        jrR.Sex = sexSeek(jrR.Jumin)
        jrR.Age = Val(NaiGaesan(jrR.Ymd, jrR.Jumin))
        jrR.SaupKiho = ""
        jrR.Jungno = ""
        jrR.Piboname = ""
        jrR.Jongbl = Trim(dt.Rows(0).Item("ch_etc2") & "")
        jrR.Kwamok = jinchalKwamokSeek(jrR.Jinchal, jrR.Ymd)
        jrR.SisulKiho = ""
        jrR.sjHuhyu = "0"
        jrR.sjGubun = "0"
        jrR.Stat = "0"
        jrR.Simsa = "0"
        jrR.Gongdong = Trim(dt.Rows(0).Item("ch_etc3") & "")
        jrR.Caltext = ""
        jrR.DC = "0"
        jrR.Vcode = ""
        jrR.Np = ""
        jrR.disNumber = ""
        jrR.teChongto = 0
        jrR.inDate = ""
        jrR.docDate = ""
        jrR.upDate = ""
        jrR.dcDate = ""
        jrR.docUser = ""
        jrR.upUser = ""
        jrR.dcUser = ""
        jrR.docSign = ""
        jrR.inSign = ""
        jrR.upSign = ""
        jrR.dcSign = ""
        jrR.inCert = ""
        jrR.docCert = ""
        jrR.upCert = ""
        jrR.dcCert = ""
        jrR.Etc1 = "0"
        jrR.Etc2 = "0"
        jrR.Etc3 = "0"
        jrR.Etc4 = "0"
        jrR.Etc5 = ""
        jrR.Etc6 = "0"
        jrR.Etc7 = "0"
        jrR.Etc8 = "0"
        jrR.Etc9 = ""
        jrR.Etc10 = ""
        jrR.Etc11 = ""
        jrR.Etc12 = "0"
        jrR.Etc13 = "0"
        jrR.Etc14 = "0"
        jrR.Etc15 = ""

        dt = Nothing

        'wj에서 환자 기본정보 셋팅
        sql = " SELECT *, " + Decryptsql("wj_jumin", "wjjumin") & " FROM wj, bh "
        ' Joins wj and bh on chart, keeps bh rows with the same Yuhyung dated on or before Ymd,
        ' and sorts them newest first, so row 0 is the latest bh row in effect on Ymd. Its values
        ' overwrite the name, jumin, sex, age and jongbl taken from the first query.
        sql = sql & " WHERE wj_chart = bh_chart "
        sql = sql & " AND wj_chart = '" & jrR.Chart & "' "
        sql = sql & " AND bh_yuhyung = '" & jrR.Yuhyung & "' "
        sql = sql & " AND bh_chymd <= '" & jrR.Ymd & "' "
        sql = sql & " ORDER BY bh_chymd DESC "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            jrInsert = False
            Exit Function
        End If

        jrR.Suname = Trim(dt.Rows(0).Item("wj_suname") & "")

        jrR.Jumin = DecryptValue(Trim(dt.Rows(0).Item("wjjumin") & ""), Trim(dt.Rows(0).Item("wj_enctype") & ""))

        jrR.Sex = sexSeek(jrR.Jumin)
        jrR.Age = myVal(NaiGaesan(jrR.Ymd, jrR.Jumin))

        jrR.SaupKiho = Trim(dt.Rows(0).Item("bh_saupkiho") & "")
        jrR.Jungno = Trim(dt.Rows(0).Item("bh_jungno") & "")
        jrR.Piboname = Trim(dt.Rows(0).Item("bh_piboname") & "")
        jrR.Jongbl = Trim(dt.Rows(0).Item("bh_jongbl") & "")

        jrR.Kwamok = jinchalKwamokSeek(jrR.Jinchal, jrR.Ymd)
        ' SisulKiho is filled from bh_okymd only for Yuhyung '05'; otherwise it stays empty.
        If Trim(jrR.Yuhyung) = "05" Then jrR.SisulKiho = Trim(dt.Rows(0).Item("bh_okymd") & "")

        dt = Nothing

        ' REPLACE INTO and DATE_FORMAT are MySQL syntax, and REPLACE deletes any row that clashes
        ' on a unique key before inserting. The column list and the VALUES list are matched by
        ' position, so a column added to one must be added to the other at the same place.
        sql = " REPLACE INTO " & jrTbl & " "
        sql = sql & vbLf & " ( jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_yewe, jr_time, jr_jy, jr_gongje, jr_gongsang, jr_toyak, jr_chong, "
        sql = sql & vbLf & " jr_bon, jr_chung, jr_bigupyeo, jr_gyobu, jr_chongto, jr_gigan, jr_chktime, jr_username, jr_suname, jr_jumin, jr_sex, jr_age, jr_saupkiho, jr_jungno, "
        sql = sql & vbLf & " jr_piboname, jr_jongbl, jr_kwamok, jr_sisulkiho, jr_sjhuhyu, jr_sjgubun, jr_stat, jr_simsa, jr_gongdong, jr_caltext, jr_etc1, jr_etc2, jr_etc3, jr_etc4, "
        sql = sql & vbLf & " jr_etc5, jr_dc, jr_vcode, jr_np, jr_disnumber, jr_techongto, jr_indate, jr_docdate, jr_update, jr_dcdate, jr_docuser, jr_upuser, jr_dcuser, jr_insign, "
        sql = sql & vbLf & " jr_docsign, jr_upsign, jr_dcsign, jr_incert, jr_doccert, jr_upcert, jr_dccert, jr_etc6, jr_etc7, jr_etc8, jr_etc9, jr_etc10, jr_etc11, jr_etc12, jr_etc13, "
        sql = sql & vbLf & " jr_etc14, jr_etc15, jr_enctype ) "
        sql = sql & vbLf & " VALUES ( "
        sql = sql & vbLf & " " & jrR.Auto & " , '" & jrR.Saup & "', '" & jrR.Weibgu & "', '" & jrR.Chart & "', '" & jrR.Yuhyung & "', '" & jrR.Jinchal & "', '" & jrR.Dd & "', '" & jrR.Ymd & "', '" & jrR.Chojae & "', "
        sql = sql & vbLf & " '" & jrR.Yewe & "', '" & jrR.Time & "', '" & jrR.Jy & "', '" & jrR.Gongje & "', '" & jrR.Gongsang & "', " & jrR.Toyak & ", " & jrR.Chong & ", " & jrR.Bon & ", " & jrR.Chung & ", "
        ' Encryptsql returns an SQL expression, so its result is spliced in without quotes, unlike
        ' the text fields around it.
        sql = sql & vbLf & " " & jrR.Bigub & ", " & jrR.Gyobu & ", " & jrR.Chongto & ", " & jrR.Gigan & ", '" & jrR.ChkTime & "', '" & jrR.Username & "', '" & jrR.Suname & "', " & Encryptsql(jrR.Jumin) & ", "
        sql = sql & vbLf & " '" & jrR.Sex & "', " & jrR.Age & ", '" & jrR.SaupKiho & "', '" & jrR.Jungno & "', '" & jrR.Piboname & "', '" & jrR.Jongbl & "', '" & jrR.Kwamok & "', '" & jrR.SisulKiho & "', "
        sql = sql & vbLf & " '" & jrR.sjHuhyu & "', '" & jrR.sjGubun & "', '" & jrR.Stat & "', '" & jrR.Simsa & "', '" & jrR.Gongdong & "', '" & jrR.Caltext & "', '" & jrR.Etc1 & "', '" & jrR.Etc2 & "', "
        sql = sql & vbLf & " '" & jrR.Etc3 & "', '" & jrR.Etc4 & "', '" & jrR.Etc5 & "', '" & jrR.DC & "', '" & jrR.Vcode & "', '" & jrR.Np & "', '" & jrR.disNumber & "', " & jrR.teChongto & ", "
        ' jr_indate gets the server time as yyyyMMddHHmmss and jr_insign gets EMRSignAuto. The
        ' other date, user, sign and cert columns, apart from jr_incert, take literals instead of
        ' the jrR fields.
        sql = sql & vbLf & " DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', '', '', '" & EMRSignAuto & "', NULL, NULL, NULL, '" & jrR.inCert & "', '', '', '', '" & jrR.Etc6 & "', '" & jrR.Etc7 & "', "
        sql = sql & vbLf & " '" & jrR.Etc8 & "', '" & jrR.Etc9 & "', '" & jrR.Etc10 & "', '" & jrR.Etc11 & "', '" & jrR.Etc12 & "', '" & jrR.Etc13 & "', '" & jrR.Etc14 & "', '" & jrR.Etc15 & "', '" & WSREC.Setup237 & "' ) "
        My_EXECUTE(myCon, sql, jdbName)

        ' The dd row goes to WSREC.DBDir, not jdbName, with dd_dup 1, the same chojae as the jr
        ' row, and empty remaining fields.
        sql = " REPLACE INTO " & ddTbl & " "
        sql = sql & vbLf & " ( dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, "
        sql = sql & vbLf & " dd_gupyeo, dd_yewe, dd_gyobu, dd_username ) "
        sql = sql & vbLf & " VALUES ( "
        sql = sql & vbLf & " '" & jrR.Saup & "', '" & jrR.Weibgu & "', '" & jrR.Chart & "', '" & jrR.Yuhyung & "', '" & jrR.Jinchal & "', '" & jrR.Ymd & "', 1, '" & jrR.Chojae & "', '', '', '', '', '', '', '', '', "
        sql = sql & vbLf & " '', '', '" & CurrentUser.ID & "' ) "
        My_EXECUTE(myCon, sql, WSREC.DBDir)

        jrInsert = True
    End Function

    ''' <summary>
    ''' Switches the chojae value of existing jr and dd rows for one saup, weibgu, chart and day.
    ''' With notStay False, every value other than '7' becomes '7'; with True, '7' becomes '1', so a
    ''' row that was '3' comes back as '1'. jr rows with dc '1' are skipped. If no active jr row
    ''' exists, it returns False and changes nothing.
    ''' </summary>
    Private Function jrExistSeek(ByVal jdbName As String, ByVal jrTbl As String, ByVal ddTbl As String, ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Ymd As String, Optional ByVal notStay As Boolean = False) As Boolean
        Dim sql As String
        Dim dt As DataTable
        Dim auto As Double

        sql = " SELECT * FROM " & jrTbl & " "
        sql = sql & " WHERE jr_saup = '" & Saup & "' "
        sql = sql & " AND jr_weibgu = '" & Weibgu & "' "
        sql = sql & " AND jr_chart = '" & Chart & "' "
        sql = sql & " AND jr_ymd = '" & Ymd & "' "
        sql = sql & " AND jr_dc <> '1' "
        dt = My_SELECT(myCon, sql, jdbName)

        If dt.Rows.Count = 0 Then
            jrExistSeek = False
            dt = Nothing
            Exit Function
        End If

        ' Each jr row is updated through its own jr_auto, and the WHERE clause repeats the
        ' current-value test, so rows already at the target value are left alone.
        For Each dRow As DataRow In dt.Rows
            auto = dRow.Item("jr_auto")
            sql = " UPDATE " & jrTbl & " SET "
            If notStay Then
                sql = sql & vbLf & " jr_chojae = '1' "
            Else
                sql = sql & vbLf & " jr_chojae = '7' "
            End If
            sql = sql & vbLf & " WHERE jr_auto = " & auto & " "
            If notStay Then
                sql = sql & vbLf & " AND jr_chojae = '7' "
            Else
                sql = sql & vbLf & " AND jr_chojae <> '7' "
            End If
            sql = sql & vbLf & " AND jr_dc <> '1' "
            My_EXECUTE(myCon, sql, jdbName)
        Next dRow

        dt = Nothing

        ' The dd update runs once for the whole day rather than once per jr row, and it is skipped
        ' when the query above found no jr row.
        sql = " UPDATE " & ddTbl & " SET "
        If notStay Then
            sql = sql & vbLf & " dd_chojae = '1' "
        Else
            sql = sql & vbLf & " dd_chojae = '7' "
        End If
        sql = sql & vbLf & " WHERE dd_saup = '" & Saup & "' "
        sql = sql & vbLf & " AND dd_weibgu = '" & Weibgu & "' "
        sql = sql & vbLf & " AND dd_chart = '" & Chart & "' "
        sql = sql & vbLf & " AND dd_ymd = '" & Ymd & "' "
        If notStay Then
            sql = sql & vbLf & " AND dd_chojae = '7' "
        Else
            sql = sql & vbLf & " AND dd_chojae <> '7' "
        End If
        My_EXECUTE(myCon, sql, "")

        jrExistSeek = True
    End Function

    ''' <summary>
    ''' Needs a loaded record (Auto not zero) and a Yes to the prompt. The row is removed outright
    ''' rather than flagged with sol_dc. For a record with Index '1', jrUpdate is then called with
    ''' the record's dates, saup and kwamok and a final True; the form closes in every case that
    ''' reaches the delete.
    ''' </summary>
    Private Sub stayDelete()
        Dim msg As String
        Dim sql As String

        If SelectedStay.Auto = 0 Then Exit Sub

        ' Val plus the mask spreads the eight date digits into year, month and day text for the
        ' prompt.
        msg = SelectedStay.Suname & "님의 " & Format(Val(SelectedStay.Symd), "0000년 00월 00일") & "의 외출/외박기록을 삭제 하시겠습니까?"
        If MsgBox(msg, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "예 시 정 보 (주)") = MsgBoxResult.No Then Exit Sub

        sql = " DELETE FROM stayoverlist "
        sql = sql & vbLf & " WHERE sol_auto = " & SelectedStay.Auto & " "

        My_EXECUTE(myCon, sql, "")

        If Trim(SelectedStay.Index) = "1" Then jrUpdate(SelectedStay.Saup, SelectedStay.Chart, SelectedStay.Symd, SelectedStay.Eymd, SelectedStay.AdmissionDate, SelectedStay.Kwamok, True)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clicking a data row reopens the record whose sol_auto stayListLoad stored in column 8.
    ''' Header clicks, non-numeric cells and a zero key are ignored.
    ''' </summary>
    Private Sub spr_StayingOver_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_StayingOver.CellClick
        Dim Auto As Double = 0

        If e.ColumnHeader = True Then Exit Sub

        With spr_StayingOver.ActiveSheet
            Auto = 0
            If IsNumeric(.Cells(e.Row, 8).Value) = True Then Auto = myVal(.Cells(e.Row, 8).Value)
        End With

        If Auto = 0 Then Exit Sub

        staySetting(Auto, False)

    End Sub

    Private Sub btn_SoAdd_Click(sender As Object, e As System.EventArgs) Handles btn_SoAdd.Click
        Dim sp As String = RTrim(txt_Reason.Text)
        ' Passes the right-trimmed reason text to Soapp in pelnodexKiCho.dll, which is loaded at
        ' run time through DllReflection.
        DllReflection("pelnodexKiCho.dll", "clsKicho").Soapp(WSREC, myCon, sp, 11)
    End Sub

    Private Sub btn_Seek_Click(sender As System.Object, e As System.EventArgs) Handles btn_Seek.Click
        Dim Code As String = ""
        ' soSearch fills Code by reference. Its first two characters are dropped before the
        ' lookup, so a code XY0042 is looked up as 0042.
        DllReflection("pelnodexSeek.dll", "clsSeek").soSearch(WSREC, myCon, "12", Code)
        If Trim(Code) <> "" Then
            soSeek(Mid(Trim(Code), 3))
        End If
    End Sub

    ''' <summary>
    ''' Looks up the so_myung text for a code with so_gubun 'C'. An empty reason box takes the text
    ''' as is; otherwise the text is appended on a new line. If nothing matches, the box is
    ''' unchanged.
    ''' </summary>
    Private Sub soSeek(Code As String)
        Dim sql As String
        Dim dt As DataTable

        sql = " SELECT so_myung FROM so "
        sql = sql & " WHERE so_gubun = 'C' "
        sql = sql & " AND so_code = '" & Trim(Code) & "' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)

        If dt.Rows.Count <> 0 Then
            If Trim(txt_Reason.Text) = "" Then
                txt_Reason.Text = RTrim(dt.Rows(0).Item("so_myung") & "")
            Else
                txt_Reason.Text = txt_Reason.Text & vbCrLf & RTrim(dt.Rows(0).Item("so_myung") & "")
            End If
        End If
        dt = Nothing
    End Sub

    Private Sub com_Doctor_Click(sender As System.Object, e As System.EventArgs) Handles com_Doctor.Click

    End Sub

    ''' <summary>
    ''' Every change of the start date calls ComboJinchalSet again with the new date as yyyyMMdd.
    ''' </summary>
    Private Sub dt_SYmd_ValueChanged(sender As Object, e As System.EventArgs) Handles dt_SYmd.ValueChanged
        Dim symd As String = Format(dt_SYmd.Value, "yyyyMMdd")
        ComboJinchalSet(symd)
    End Sub

    ''' <summary>
    ''' Forgets the selected record and clears with '1', so the patient header stays and the return
    ''' date gets the 9999-12-31 marker. It then starts a fresh record from the controls; because
    ''' stayClear has just set the start and end pickers to today, InitStayRecord receives today's
    ''' date for both.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        SelectedStay.Initialize()
        stayClear("1")
        InitStayRecord(txt_chart.Text, Format(dt_ibYmd.Value, "yyyyMMdd"), Format(dt_SYmd.Value, "yyyyMMdd"), Format(dt_EYmd.Value, "yyyyMMdd"))
    End Sub

    Private Sub dt_RYmd_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles dt_RYmd.ButtonCustomClick
        dt_RYmd.Value = Now
        dt_RTime.Value = Now
    End Sub

    ''' <summary>
    ''' Returns Nothing when the dialog is cancelled or the file no longer exists. A Bitmap built
    ''' from a path keeps that file open until the Bitmap is disposed.
    ''' </summary>
    Private Function imgSelect() As Bitmap
        Dim ofd As OpenFileDialog = New OpenFileDialog
        Dim bmp As Bitmap = Nothing

        With ofd
            .Title = "File Open"
            ' The filter string alternates label and pattern separated by '|', which gives three
            ' choices: JPEG, PNG and GIF.
            .Filter = "File Images (*.jpg;*.jpeg;) | *.jpg;*.jpeg; " &
                  "|PNG Images | *.png " &
                  "|GIF Images | *.GIF"


            If .ShowDialog() = DialogResult.OK Then
                If IO.File.Exists(.FileName) Then
                    bmp = New Bitmap(.FileName)
                End If
            Else
                Return Nothing
            End If
        End With

        Return bmp
    End Function
    ''' <summary>
    ''' Shared by three buttons. The sender's Name is compared with each button's Name to pick the
    ''' picture box, and a cancelled dialog leaves the current image in place.
    ''' </summary>
    Private Sub btnDoctorImgLoad_Click(sender As Object, e As System.EventArgs) Handles btnChargeImgLoad.Click, btnNurseImgLoad.Click, btnDoctorImgLoad.Click
        Dim bmp As Bitmap = imgSelect()
        If bmp Is Nothing Then Exit Sub
        Select Case sender.Name
            Case btnDoctorImgLoad.Name : pic_DoctorSign.Image = bmp
            Case btnNurseImgLoad.Name : pic_NurseSign.Image = bmp
            Case btnChargeImgLoad.Name : pic_ChargeSign.Image = bmp
        End Select
    End Sub

    ''' <summary>
    ''' The 9999 no-return marker is shifted to 9998 while the calendar popup is open, keeping month
    ''' and day. PopupClose restores 9999 only if the year is still 9998, so choosing a real date in
    ''' the popup replaces the marker.
    ''' </summary>
    Private Sub dt_RYmd_ButtonDropDownClick(sender As Object, e As CancelEventArgs) Handles dt_RYmd.ButtonDropDownClick
        If dt_RYmd.Value.Year = 9999 Then
            dt_RYmd.Value = Format(dt_RYmd.Value, "9998-MM-dd")
        End If

    End Sub

    Private Sub dt_RYmd_PopupClose(sender As Object, e As EventArgs) Handles dt_RYmd.PopupClose
        If dt_RYmd.Value.Year = 9998 Then
            dt_RYmd.Value = Format(dt_RYmd.Value, "9999-MM-dd")
        End If
    End Sub

    ''' <summary>
    ''' Puts back the no-return marker that stayClear and the popup handlers use.
    ''' </summary>
    Private Sub btnRReset_Click(sender As Object, e As EventArgs) Handles btnRReset.Click
        dt_RYmd.Value = "9999-12-31"
    End Sub

    ''' <summary>
    ''' Order matters: confirm, then StaySave(False), then the Auto check, which therefore tests
    ''' SelectedStay as it stands after the save. The chart, start date, admission date and sol_auto
    ''' are then passed to StayOverListDisplay in pelnodexEMRManagement.dll.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If Msg("출력하시겠습니까?", MessageBoxButtons.YesNo, , "") = DialogResult.No Then Exit Sub
        If StaySave(False) = False Then Exit Sub

        If SelectedStay.Auto = 0 Then
            Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, , "")
            Exit Sub
        End If

        DllRef("pelnodexEMRManagement.dll", "clsSprDisp", {SelectedStay.Chart, SelectedStay.Symd, SelectedStay.AdmissionDate}).StayOverListDisplay(, SelectedStay.Auto)
    End Sub
End Class
