' Shows and edits the bed placement of one admission, identified by the public Chart and Ibymd
' fields. The caller sets Chart, Ibymd, NYmd and NJinchal, then calls firstSetting. firstSetting
' loads the patient header and hands off to FormClear. FormClear reads the latest bsh row on or
' before the chosen date and fills the doctor list through JinchalAdd. It then pushes the values
' into the controls through bsDisplay, works out a start and end date range, and finally calls
' mSearch.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmExchange
    Inherits DevComponents.DotNetBar.OfficeForm

    Public Chart As String
    Public Ibymd As String
    ''' <summary>
    ''' Overwritten by FormClear from TeymdSeek; an empty value means no date was found, and the
    ''' end-date rule then falls back to a stay length.
    ''' </summary>
    Public Teymd As String
    Public NJinchal As String
    Public NYmd As String
    Public NBsCode As String
    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Private FormLoadChk As Boolean = False

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns False without touching the header or date controls when itReadFromChart cannot load
    ''' Chart and Ibymd; otherwise it fills them and runs FormClear for NYmd.
    ''' </summary>
    Public Function firstSetting() As Boolean
        Dim result As Boolean
        Dim rec As modExchange.itRecord
        rec = Nothing
        pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)
        With sprChange.Sheets(0)
            .Columns(.Columns("jincode").Index).Visible = False
            .Columns(.Columns("bscode").Index).Visible = False
            .Columns(.Columns("inuser").Index).Visible = False
            .Columns(.Columns("bshauto").Index).Visible = False
        End With
        If Not modExchange.itReadFromChart(rec, Chart, Ibymd) Then
            result = False
        Else
            txtChart.Text = rec.Chart
            txtSuname.Text = rec.Suname
            txtAge.Text = rec.Sex & " / " & rec.Age
            FormClear(NYmd, True)
            ' NYmd must hold yyyyMMdd digits: Val then Format with "0000-00-00" inserts the dashes
            ' so CDate can parse it.
            dtpYmd.Value = CDate(Format(Val(NYmd), "0000-00-00"))
            dtpTime.Value = CDate(Format(DateTime.Now, "yyyy-MM-dd HH:mm"))
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Fills the combo with one "code name" entry per doctor valid on Ymd. A doctor is valid when
    ''' it has no stop date and a start date on or before Ymd, or when Ymd falls between its start
    ''' and stop dates.
    ''' </summary>
    Private Sub JinchalAdd(cmbObj As Object, Ymd As String)
        Dim dt As DataTable
        Dim sql As String
        Dim prevCode As String = ""
        Dim code As String = ""
        cmbObj.Items.Clear()
        sql = " SELECT doctor_code, doctor_myung FROM doctor "
        sql = sql & " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(Ymd) & "' ) "
        sql = sql & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(Ymd) & "' AND doctor_jungji >= '" & SqlText(Ymd) & "' ))"
        ' Rows for a code come newest start date first, so the loop below keeps only the latest
        ' name for each code.
        sql &= " ORDER BY doctor_code ASC, doctor_ymd DESC "
        dt = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, sql, pelnodexModCommon.modCommon.WSREC.DBDir)
        ' With no rows the combo stays cleared.
        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If
        Dim doctorName As String
        For Each row As DataRow In dt.Rows
            code = Trim(row("doctor_code") & "")
            doctorName = Trim(row("doctor_myung") & "")
            If Trim(prevCode) <> Trim(code) Then
                cmbObj.Items.add(code & " " & doctorName)
                prevCode = Trim(code)
            End If
        Next
        dt.Dispose()
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Defaults apply when no bsh row exists on or before Ymd: NJinchal, the current time as HHmm,
    ''' an empty bed code, and notDeferBed "0".
    ''' </summary>
    Public Sub FormClear(Ymd As String, Optional dtpSetting As Boolean = True)
        Dim dt As DataTable
        Dim sql, jinchal, bsCode, inTime, sayu, nextYmd, endYmd As String
        Dim stayDays As Long
        Dim bedReason, bedReasonText As String
        Dim notDeferBed As String = "0"
        jinchal = NJinchal
        bsCode = ""
        inTime = Format(Now, "HHmm")
        bedReason = ""
        bedReasonText = ""
        sql = " SELECT * FROM bsh "
        sql = sql & " WHERE bsh_chart = '" & SqlText(Chart) & "' "
        sql = sql & " AND bsh_ibymd = '" & SqlText(Ibymd) & "' "
        sql = sql & " AND bsh_ymd <= '" & SqlText(Ymd) & "' "
        ' Newest first, so Rows(0) is the placement in force on Ymd.
        sql &= " ORDER BY bsh_ymd DESC "
        dt = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, sql, pelnodexModCommon.modCommon.WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            jinchal = Trim(dt.Rows(0)("bsh_jinchal") & "")
            bsCode = Trim(dt.Rows(0)("bsh_bscode") & "")
            inTime = Trim(dt.Rows(0)("bsh_time") & "")
            bedReason = Trim(dt.Rows(0)("bsh_etc1") & "")
            bedReasonText = Trim(dt.Rows(0)("bsh_etc2") & "")
            notDeferBed = Trim(dt.Rows(0)("bsh_etc3") & "")
        End If
        dt.Dispose()
        dt = Nothing
        cmbOJinchal.Text = jinchal & " " & pelnodexModCommon.modCommon.jinchalMyungSeek(jinchal, Ymd, "")
        If Trim(bsCode) <> "" Then
            ' The bed code is split 3/4/2 characters, so "A01010205" shows as "A01/0102/05".
            txtOBsCode.Text = Strings.Left(bsCode, 3) & "/" & Mid(bsCode, 4, 4) & "/" & Mid(bsCode, 8, 2)
        End If
        JinchalAdd(cmbJinchal, Ymd)
        sayu = ""
        ' The reason passed in is always empty.
        bsDisplay(Ymd, inTime, jinchal, bsCode, sayu, bedReason, bedReasonText, notDeferBed, dtpSetting)
        Teymd = CStr(TeymdSeek(Chart, Ibymd))
        dtpIbymd.Value = CDate(Format(Val(Ibymd), "0000-00-00"))
        If Trim(Teymd) <> "" Then
            dtpTeymd.Value = CDate(Format(Val(Teymd), "0000-00-00"))
        End If
        ' The range ends the day before the next bsh date. Without a next date it ends on Teymd if
        ' that is set. Otherwise it ends after Setup103 days counted inclusively, defaulting to 7
        ' and capped at 31. With 7, the end is Ymd plus 6 days; a setting of 40 becomes 31, so the
        ' end is Ymd plus 30.
        nextYmd = modExchange.bshYmdSeek(Chart, Ibymd, Ymd)
        If Trim(nextYmd) = "" Then
            If Trim(Teymd) <> "" Then
                endYmd = Trim(Teymd)
            Else
                stayDays = 7
                If IsNumeric(pelnodexModCommon.modCommon.WSREC.Setup103) Then
                    stayDays = CInt(pelnodexModCommon.modCommon.WSREC.Setup103)
                    If stayDays > 31 Then
                        stayDays = 31
                    End If
                End If
                endYmd = Format(DateAdd("d", stayDays - 1, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")
            End If
        Else
            endYmd = Format(DateAdd("d", -1, Format(Val(nextYmd), "0000-00-00")), "yyyyMMdd")
        End If
        dtpSymd.Value = CDate(Format(Val(Ymd), "0000-00-00"))
        dtpEymd.Value = CDate(Format(Val(endYmd), "0000-00-00"))
        ' Runs only after the date range controls are set.
        mSearch()
    End Sub

    Private Sub bsDisplay(Ymd As String, inTime As String, Jinchal As String, bsCode As String, Sayu As String, bedReason As String, bedReasonText As String, notDeferBed As String, Optional dtpSetting As Boolean = True)
        Dim nextYmd, endYmd As String
        Dim stayDays As Long
        Dim saup As String = ""
        chkNotDeferBed.Checked = False
        chkNotDeferBed.Visible = False
        If dtpSetting Then
            dtpYmd.Value = CDate(Format(Val(Ymd), "0000-00-00"))
        End If
        ' inTime is HHmm: "0930" becomes 930 through Val, then Format "00:00" gives "09:30",
        ' placed on today's date.
        dtpTime.Value = CDate(Format(DateTime.Now, "yyyy-MM-dd") & " " & Format(Val(inTime), "00:00"))
        cmbJinchal.Text = Jinchal & " " & pelnodexModCommon.modCommon.jinchalMyungSeek(Jinchal, Ymd, "")
        txtDong.Text = Strings.Left(bsCode, 3)
        txtSil.Text = Mid(bsCode, 4, 4)
        txtBed.Text = Mid(bsCode, 8, 2)
        txtSayu.Text = Sayu
        ' Same end-date rule as FormClear, which sets these two controls again afterwards.
        nextYmd = modExchange.bshYmdSeek(Chart, Ibymd, Ymd)
        If Trim(nextYmd) = "" Then
            If Trim(Teymd) <> "" Then
                endYmd = Trim(Teymd)
            Else
                stayDays = 7
                If IsNumeric(pelnodexModCommon.modCommon.WSREC.Setup103) Then
                    stayDays = CInt(pelnodexModCommon.modCommon.WSREC.Setup103)
                    If stayDays > 31 Then
                        stayDays = 31
                    End If
                End If
                endYmd = Format(DateAdd("d", stayDays - 1, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")
            End If
        Else
            endYmd = Format(DateAdd("d", -1, Format(Val(nextYmd), "0000-00-00")), "yyyyMMdd")
        End If
        dtpSymd.Value = CDate(Format(Val(Ymd), "0000-00-00"))
        dtpEymd.Value = CDate(Format(Val(endYmd), "0000-00-00"))
        grpBedReason.Visible = False
        optBedReason2.Checked = True
        ' saup starts empty and is stored in the combo's Tag after the call, for later use.
        Dim yuhyung As String = chYuhyungSeek(Chart, Ibymd, Ymd, saup)
        cmbJinchal.Tag = saup
        ' The reason group appears only for yuhyung "07" when the saup's kSetup10 is "M" and
        ' kSetup4 is not "Y". Because deferBedVisible requires kSetup4 to be "Y", the reason group
        ' and the defer checkbox never show together.
        If Trim(yuhyung) = "07" AndAlso (UCase(pelnodexModCommon.modCommon.WKSREC(CInt(saup)).kSetup10) = "M" And UCase(pelnodexModCommon.modCommon.WKSREC(CInt(saup)).kSetup4) <> "Y") Then
            grpBedReason.Visible = True
            txtReason.Enabled = False
            txtReason.Text = ""
            ' A stored reason of "M" enables free text, "E" selects the second option, and
            ' anything else, including empty, selects the third.
            Select Case Trim(bedReason)
                Case "M"
                    optBedReason0.Checked = True
                    txtReason.Enabled = True
                    txtReason.Text = bedReasonText
                Case "E"
                    optBedReason1.Checked = True
                Case Else
                    optBedReason2.Checked = True
            End Select
        End If
        If Val(saup) > 0 And Trim(bsCode) <> "" Then
            deferBedVisible(saup, bsCode, Ymd)
            If chkNotDeferBed.Visible Then
                ' The stored flag is applied only when the checkbox was made visible, with "1"
                ' meaning checked.
                chkNotDeferBed.Checked = (Trim(notDeferBed) = "1")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only ever shows the checkbox; bsDisplay hides it beforehand. It needs the saup's kSetup4 to
    ''' be "Y" and deferBedSeek to return True for the ward and room parts of the bed code.
    ''' </summary>
    Private Sub deferBedVisible(Saup As String, bsCode As String, Ymd As String)
        If UCase(pelnodexModCommon.modCommon.WKSREC(CInt(Saup)).kSetup4) = "Y" AndAlso deferBedSeek(Strings.Left(bsCode, 3), Mid(bsCode, 4, 4), Ymd) Then
            chkNotDeferBed.Visible = True
        End If
    End Sub
End Class
