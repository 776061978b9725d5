' Looks up bed, admission-type and discharge-date details from MySQL tables and fills the
' sprChange grid with one admission's change history. Each query is built by joining text with
' values passed through SqlText, then run through My_SELECT on the shared myCon connection.
' mSearch takes its chart number and admission date from txtChart and dtpIbymd, so those must be
' filled first. The three Seek functions take their keys as arguments and return an empty string
' or False when no row matches.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread.Model
Imports pelnodexModCommon.modCommon
Imports pelnodexModels.pelnodexGlobal
Imports pelnodexModels.pelnodexGlobal.BundleModels
Imports pelnodexDrawPrint.modPrint
Imports System.Security.Policy
Imports pelnodexModels.pelnodexJusaModels
Imports pelnodexModels.pelnodexJusaModels.RespJs
Imports MySql.Data.MySqlClient

Partial Public Class frmExchange
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns True only when the first bs row for the ward and room, whose bs_symd to bs_eymd
    ''' range includes Ymd, has bs_etc3 equal to "1". If no row matches, it returns False.
    ''' </summary>
    Public Function deferBedSeek(ByVal Ward As String, ByVal Room As String, ByVal Ymd As String) As Boolean

        Dim SQL As String
        Dim dt As DataTable

        Dim Gubun As String
        Dim Titlunit As String

        deferBedSeek = False

        SQL = " SELECT * FROM bs "
        SQL = SQL & " WHERE bs_dong = '" & SqlText(Ward) & "' "
        SQL = SQL & " AND bs_sil = '" & SqlText(Room) & "' "
        ' Dates are compared as text, so Ymd must use the same fixed-width digit format as the
        ' stored values.
        SQL = SQL & " AND bs_symd <= '" & SqlText(Ymd) & "' "
        SQL = SQL & " AND bs_eymd >= '" & SqlText(Ymd) & "' "
        ' Only row 0 is read, and there is no ORDER BY, so the database decides which row comes
        ' first when ranges overlap.
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            deferBedSeek = False
        Else
            Gubun = UCase(Trim(dt.Rows(0).Item("bs_gubun") & ""))
            Select Case Gubun
                Case "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "S"
                Case Else
                    Titlunit = 0
            End Select
            deferBedSeek = IIf(Trim(dt.Rows(0).Item("bs_etc3") & "") = "1", True, False)
        End If

        dt.Dispose()
        dt = Nothing

    End Function

    ''' <summary>
    ''' Returns ch_yuhyung from the ich row with the latest ch_startymd not after Ymd, and sets Saup
    ''' from the same row. Both are empty when no row matches.
    ''' </summary>
    Private Function chYuhyungSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, ByRef Saup As String) As String
        Dim SQL As String
        Dim dt As DataTable

        chYuhyungSeek = ""

        SQL = " SELECT ch_yuhyung, ch_saup FROM ich "
        SQL = SQL & " WHERE ch_chart = '" & SqlText(Chart) & "' "
        SQL = SQL & " AND ch_ibymd = '" & SqlText(Ibymd) & "' "
        SQL = SQL & " AND ch_startymd <= '" & SqlText(Ymd) & "' "
        ' This is a text comparison, so "0" qualifies while "1" or "2" do not.
        SQL = SQL & " AND ch_jabo < '1' "
        ' Sorting newest first makes row 0 the most recent start on or before Ymd.
        SQL = SQL & " ORDER BY ch_startymd DESC "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            Saup = ""
            chYuhyungSeek = ""
        Else
            Saup = Trim(dt.Rows(0).Item("ch_saup") & "")
            chYuhyungSeek = Trim(dt.Rows(0).Item("ch_yuhyung") & "")
        End If

        dt.Dispose()
        dt = Nothing
    End Function

    ''' <summary>
    ''' There is no As clause, so under Option Strict Off the function returns Object. That Object
    ''' holds it_teymd as text, or an empty string when nothing matches.
    ''' </summary>
    Private Function TeymdSeek(ByVal Chart As String, ByVal Ibymd As String)
        Dim SQL As String
        Dim dt As DataTable

        TeymdSeek = ""

        SQL = " SELECT it_teymd FROM it "
        SQL = SQL & " WHERE it_chart = '" & SqlText(Chart) & "' "
        SQL = SQL & " AND it_ibymd = '" & SqlText(Ibymd) & "' "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count < 1 Then
            TeymdSeek = ""
        Else
            TeymdSeek = Trim(dt.Rows(0).Item("it_teymd") & "")
        End If

        dt.Dispose()
        dt = Nothing

    End Function

    Private Sub frmExchange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every bsh row for the entered chart and admission date, newest first.
    ''' Each row is resolved to a doctor name, and bsh_etc3 becomes a true/false checkbox.
    ''' </summary>
    Public Sub mSearch()

        Dim SQL As String
        Dim dt As DataTable
        Dim i As Integer

        Dim bshymd As String
        Dim bshJinName As String
        Dim bshJincode As String

        Dim notDeferBed As String = "0"    '감산유예적용안함

        With sprChange.Sheets(0)
            ' The old rows are removed first, so results from an earlier search never stay in the
            ' grid.
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        SQL = ""
        SQL = SQL & vbLf & "SELECT * FROM bsh "
        SQL = SQL & vbLf & "WHERE bsh_chart = '" & SqlText(txtChart.Text) & "' "
        SQL = SQL & vbLf & "  AND bsh_ibymd = '" & SqlText(Mtrim(dtpIbymd.Text)) & "' "
        SQL = SQL & vbLf & "ORDER BY bsh_ymd DESC, bsh_time DESC "
        dt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If dt.Rows.Count < 0 Then
            dt.Dispose()
            dt = Nothing
            Exit Sub
        End If

        ' The counter starts at -1 and is incremented before use, so the first record goes into
        ' grid row 0.
        i = -1
        With sprChange.Sheets(0)
            .RowCount = dt.Rows.Count
            For Each row As DataRow In dt.Rows
                i = i + 1

                bshymd = Trim(row("bsh_ymd") & "")
                bshJincode = Trim(row("bsh_jinchal") & "")
                bshJinName = doctorNameSeek(bshJincode, bshymd)
                notDeferBed = Trim(row("bsh_etc3") & "")

                ' Any value other than "1" is treated as "0", so the checkbox is ticked only for
                ' exactly "1".
                If Trim(notDeferBed) <> "1" Then notDeferBed = "0"

                ' The value is formatted as a number with dash separators; for example, "12345678"
                ' shows as "1234-56-78".
                .Cells(i, .Columns("적용일자").Index).Value = Format(Val(bshymd), "0000-00-00")
                .Cells(i, .Columns("시간").Index).Value = Trim(row("bsh_time") & "")
                .Cells(i, .Columns("진료실").Index).Value = bshJinName
                .Cells(i, .Columns("병실").Index).Value = Bstrim(Trim(row("bsh_bscode") & ""), 0)
                .Cells(i, .Columns("변경사유").Index).Value = Trim(row("bsh_sayu") & "")
                .Cells(i, .Columns("jincode").Index).Value = bshJincode
                ' The raw room code is kept here, next to the display value produced by Bstrim.
                .Cells(i, .Columns("bscode").Index).Value = Trim(row("bsh_bscode") & "")
                .Cells(i, .Columns("inuser").Index).Value = Trim(row("bsh_inuser") & "")
                .Cells(i, .Columns("bshauto").Index).Value = Trim(row("bsh_auto") & "")
                .Cells(i, .Columns("입원사유").Index).Value = Trim(row("bsh_etc1") & "")
                .Cells(i, .Columns("사유내용").Index).Value = Trim(row("bsh_etc2") & "")
                .Cells(i, .Columns("감산유예적용안함").Index).Value = Trim(notDeferBed) = "1"
            Next
        End With

        dt.Dispose()
        dt = Nothing

    End Sub

    ''' <summary>
    ''' Escapes a value for use inside quoted MySQL text. A Nothing value becomes an empty string,
    ''' so EscapeString never receives Nothing.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

End Class
