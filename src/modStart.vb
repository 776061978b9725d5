Imports System.Configuration
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon

''' <summary>
''' The start: does what the EMR shell did before opening one of these forms.
''' </summary>
Module modStart

    ''' <summary>
    ''' Connect fills this from the user table and PrepareForm hands it to each form. When UserID
    ''' matches no row it keeps its default fields.
    ''' </summary>
    Public SignedInUser As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Printed when no arguments are given, or when PrepareForm returns Nothing for an unknown form
    ''' or a failed setup.
    ''' </summary>
    Private Const Usage As String =
        "fentaDex <form> [arguments]" & vbLf &
        "  frmLicenseExchange <kind> <licence no> [baseKind] [yyyyMMdd] [hanbang Y/N]" & vbLf &
        "  frmChangeOrderDay <chart> <admission yyyyMMdd>" & vbLf &
        "  frmStayingOverList" & vbLf &
        "  frmDischarge <chart> <admission yyyyMMdd> <flag 1 book/2 ward/3 complete> [today yyyyMMdd]" & vbLf &
        "  frmCovidNatlSupport <chart> <admission yyyyMMdd> <yuhyung> [yyyyMMdd] [bscode]" & vbLf &
        "  frmSpecifyPeriod <chart> <admission yyyyMMdd> <yuhyung> [yyyyMMdd] [bscode] [specifyIndex, 2 = update]" & vbLf &
        "  frmExchange <chart> <admission yyyyMMdd> [yyyyMMdd] [office]" & vbLf &
        "  frmTransfer <request/reply> <office> [yyyyMMdd] [chart] [admission yyyyMMdd] [emrsign 0/1]" & vbLf &
        "  frmStayingOver <chart> <admission yyyyMMdd> [leave date yyyyMMdd]"

    ''' <summary>
    ''' Sets the culture, connects, builds the form named by the first argument and shows it
    ''' modally. For frmLicenseExchange the result goes to the console: kind and licence when
    ''' exChange is set, otherwise the cancel text.
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        Dim frm As Form

        ' The culture is set before Connect and before any form is built, so every Format or CDate
        ' during setup uses it.
        KoreanCulture()
        If args.Length = 0 Then
            Console.WriteLine(Usage)
            Exit Sub
        End If
        Connect(ConfigurationManager.AppSettings, ConfigurationManager.ConnectionStrings("fentaDex").ConnectionString)
        frm = PrepareForm(args)
        If frm Is Nothing Then
            Console.WriteLine(Usage)
            Exit Sub
        End If
        frm.ShowDialog()
        If TypeOf frm Is frmLicenseExchange Then
            With CType(frm, frmLicenseExchange)
                Console.WriteLine(If(.exChange, .docKind & " " & .docMeonheo, "취소"))
            End With
        End If
        ' A form shown with ShowDialog is not disposed by closing, so it is released here.
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The forms' Format, CDate and IsDate calls assume Korean Windows (short dates yyyy-MM-dd).
    ''' </summary>
    Public Sub KoreanCulture()
        Dim ko As New CultureInfo("ko-KR")
        Threading.Thread.CurrentThread.CurrentCulture = ko
        Threading.Thread.CurrentThread.CurrentUICulture = ko
    End Sub

    ''' <summary>
    ''' Fills WSREC, WKSREC and BaseListR from the settings, opens myCon and reads the signed-in user.
    ''' </summary>
    Public Sub Connect(ByVal settings As Specialized.NameValueCollection, ByVal connectionString As String)
        With WSREC
            .DBDir = settings("WSREC.DBDir")
            .JinryoDir = settings("WSREC.JinryoDir")
            .MisDir = settings("WSREC.MisDir")
            .Setup103 = settings("WSREC.Setup103")
            .Setup153 = settings("WSREC.Setup153")
            .Setup174 = settings("WSREC.Setup174")
            .Setup237 = settings("WSREC.Setup237")
            .Setup247 = settings("WSREC.Setup247")
            .PassYn = CBool(settings("WSREC.PassYn"))
        End With
        ' Slot 0 is skipped. Keys look like "WKSREC(1).kSetup4", and & "" turns a missing key into
        ' an empty string.
        For saup As Integer = 1 To WKSREC.Length - 1
            With WKSREC(saup)
                .kSetup4 = settings("WKSREC(" & saup & ").kSetup4") & ""
                .kSetup10 = settings("WKSREC(" & saup & ").kSetup10") & ""
                .Myung1 = settings("WKSREC(" & saup & ").Myung1") & ""
                .Myung2 = settings("WKSREC(" & saup & ").Myung2") & ""
            End With
        Next
        BaseListR.병동.병동퇴원 = CBool(settings("BaseListR.병동.병동퇴원"))
        BaseListR.병동.병동부터퇴원진행 = CBool(settings("BaseListR.병동.병동부터퇴원진행"))
        BaseListR.EMR인증.사용 = CBool(settings("BaseListR.EMR인증.사용"))

        ' This single opened connection is the shared myCon that every query in the forms uses.
        myCon = New MySqlConnection(connectionString)
        myCon.Open()

        ' UserID goes through MySqlHelper.EscapeString before it is concatenated. Only the first
        ' matching row is read.
        Dim wTable As DataTable = My_SELECT(myCon, "SELECT * FROM user WHERE user_id = '" & MySqlHelper.EscapeString(settings("UserID")) & "'", WSREC.DBDir)
        If wTable.Rows.Count > 0 Then
            With wTable.Rows(0)
                SignedInUser.ID = .Item("user_id") & ""
                SignedInUser.Name = .Item("user_name") & ""
                SignedInUser.Part = .Item("user_part") & ""
                SignedInUser.Bu = .Item("user_bu") & ""
                SignedInUser.Jinchal = .Item("user_jinchal") & ""
            End With
        End If
        USERNAME = SignedInUser.ID
    End Sub

    ''' <summary>
    ''' Creates the form named by args(0) and sets it up as the shell did; Nothing for an unknown form.
    ''' </summary>
    Public Function PrepareForm(ByVal args() As String) As Form
        ' Pads the list to eight entries so that missing optional arguments read as "" and never
        ' index past the end. For example, "frmTransfer request 03" leaves a(3) through a(7)
        ' empty.
        Dim a As New List(Of String)(args)
        While a.Count < 8
            a.Add("")
        End While

        Select Case a(0)
            Case "frmLicenseExchange"
                Dim frm As New frmLicenseExchange
                frm.ExUsrR = SignedInUser
                frm.baseKind = a(3)
                ' Every optional date argument falls back to today as yyyyMMdd.
                frm.Ymd = If(a(4) = "", Format(Now, "yyyyMMdd"), a(4))
                frm.Hanbang = (UCase(a(5)) = "Y")
                frm.licenseLoad(a(1), a(2))
                Return frm
            Case "frmChangeOrderDay"
                Dim frm As New frmChangeOrderDay
                frm.Environment_Setting()
                Dim jinchal As String = FillHeader(frm, a(1), a(2), Format(Now, "yyyyMMdd"))
                If jinchal Is Nothing Then Return Nothing
                frm.com_Jinchal.SelectedValue = jinchal
                frm.mUsrR = SignedInUser
                Return frm
            Case "frmStayingOverList"
                Dim frm As New frmStayingOverList
                frm.ExUsrR = SignedInUser
                frm.Environment_Setting()
                Return frm
            Case "frmDischarge"
                Dim frm As New frmDischarge
                frm.Flag = a(3)
                frm.mUsrR = SignedInUser
                ' The date is parsed exactly as yyyyMMdd. The header then uses frm.CurrentDate, so
                ' the room shown is the one on that date.
                If a(4) <> "" Then frm.CurrentDate = Date.ParseExact(a(4), "yyyyMMdd", Nothing)
                frm.Environment_Setting()
                Dim jinchal As String = FillHeader(frm, a(1), a(2), Format(frm.CurrentDate, "yyyyMMdd"))
                If jinchal Is Nothing Then Return Nothing
                frm.com_Jinchal.SelectedValue = jinchal
                Return frm
            Case "frmCovidNatlSupport"
                Dim frm As New frmCovidNatlSupport
                frm.mUsrR = SignedInUser
                If Not frm.firstSetting(a(1), a(2), a(3), If(a(4) = "", Format(Now, "yyyyMMdd"), a(4)), a(5)) Then Return Nothing
                Return frm
            Case "frmSpecifyPeriod"
                Dim frm As New frmSpecifyPeriod
                frm.CurrentUser = SignedInUser
                frm.specifyIndex = a(6)
                frm.Environment_Setting()
                If Not frm.firstSetting(a(1), a(2), a(3), If(a(4) = "", Format(Now, "yyyyMMdd"), a(4)), a(5)) Then Return Nothing
                Return frm
            Case "frmExchange"
                Dim frm As New frmExchange
                frm.mUsrR = SignedInUser
                frm.Chart = a(1)
                frm.Ibymd = a(2)
                frm.NYmd = If(a(3) = "", Format(Now, "yyyyMMdd"), a(3))
                frm.NJinchal = a(4)
                If Not frm.firstSetting() Then Return Nothing
                Return frm
            Case "frmTransfer"
                Dim frm As New frmTransfer
                Dim ymd As String = If(a(3) = "", Format(Now, "yyyyMMdd"), a(3))
                Dim bsCode As String = ""
                ' The office is looked up from bsh for chart a(4) and admission a(5) on ymd, but a
                ' non-empty office argument a(2) overrides it.
                Dim jinchal As String = bshJinchalSeek(myCon, a(4), a(5), ymd, bsCode)
                If a(2) <> "" Then jinchal = a(2)
                frm.UserRecord = SignedInUser
                ' Only "reply" selects reply mode; any other value means request mode. PJinchal
                ' comes from the office argument, so leaving it empty turns on the PassYn guard in
                ' save and delete.
                frm.TRANSFERINDEX = (a(1) = "reply")
                frm.PJinchal = a(2)
                ' Val of an empty argument is 0, so no signing check applies unless the argument
                ' is given.
                modExchange.EMRSIGN = CInt(Val(a(6)))
                If Not frm.firstSetting(a(4), a(5), "", ymd, jinchal, bsCode) Then Return Nothing
                Return frm
            Case "frmStayingOver"
                Dim frm As New frmStayingOver
                frm.CurrentUser = SignedInUser
                If Not frm.firstSetting(a(1), a(2), If(a(3) = "", Format(Now, "yyyyMMdd"), a(3))) Then Return Nothing
                Return frm
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the header controls a caller had to fill (chart, admission date, name, sex/age, room on Ymd) from it and
    ''' bsh of the admission, and returns the doctor in charge on Ymd; Nothing when it has no such row.
    ''' </summary>
    Private Function FillHeader(ByVal frm As Form, ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As String
        ' Returns Nothing when the admission is missing, so PrepareForm returns Nothing and Main
        ' prints the usage. Each named control must exist on the form, because Find(...)(0)
        ' indexes the first match. Age is shown as sex/age, e.g. "M/45".
        Dim itR As modExchange.itRecord
        Dim bsCode As String = ""
        If Not modExchange.itReadFromChart(itR, Chart, Ibymd) Then Return Nothing
        Dim jinchal As String = bshJinchalSeek(myCon, itR.Chart, itR.AdmissionDate, Ymd, bsCode)
        frm.Controls.Find("txt_chart", True)(0).Text = itR.Chart
        frm.Controls.Find("dt_ibYmd", True)(0).Text = Dtrim(itR.AdmissionDate)
        frm.Controls.Find("txt_suName", True)(0).Text = itR.Suname
        frm.Controls.Find("txt_age", True)(0).Text = itR.Sex & "/" & itR.Age
        frm.Controls.Find("txt_bySill", True)(0).Text = pelnodexModCommon.clsIt.GetBsCodeStr(bsCode)
        Return jinchal
    End Function

End Module
