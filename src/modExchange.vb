' Provides shared database helpers for the ward screens over one MySQL connection, myCon, in the
' WSREC.DBDir database. Lists from bsbase, kt and doctor are bound to combo boxes, and short codes
' are mapped to labels. Rows of it, ich, bsh and stayoverlist are read into the four record
' structures, and ich rows and log copies are written back as SQL text with string values escaped
' by SqlText. dataExchange moves a stay's records to another office and bed, EMRSignRequest stores
' a captured signature, and the Jsd routines move jsd rows between stages. esAutoSeek and
' ichAutoSeek read LAST_INSERT_ID, so each must follow its insert on the same connection.
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient

Module modExchange

    ''' <summary>
    ''' When greater than zero, bshReadFromRs also copies the five signature columns (insign,
    ''' upsign, dcsign, reqsign, repsign). At zero or below, those fields keep the empty strings set
    ''' by Initialize, and the row need not contain those columns.
    ''' </summary>
    Public EMRSIGN As Integer
    ''' <summary>
    ''' Set by EMRSignRequest. It is "0" whenever no signature image was captured. Otherwise it is
    ''' the yyyyMM of the request date followed by the new emrsign row id, padded to ten digits.
    ''' </summary>
    Public EMRSignAuto As String = ""
    ''' <summary>
    ''' Read by MCombox_Doctor when All is False. False keeps doctors whose kwamok is below '80',
    ''' and True keeps those at '80' or above.
    ''' </summary>
    Public Hanbang As Boolean
    Public PJINCHAL As String = ""
    Public Station As String = ""
    Public USERAUTHOR As String = ""

#Region "Declare SubFunctions" '#########################################################################################

    ''' <summary>
    ''' Windows multimedia timer. It returns milliseconds since the system started as an unsigned
    ''' 32-bit count, which wraps back to zero after about 49.7 days, so elapsed time should be
    ''' taken as the difference of two readings.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As UInteger

#End Region

#Region "Declare Types" '###############################################################################################
    ''' <summary>
    ''' Holds one admission row of table it, as read by itReadFromRs and copied to itlog by
    ''' itLogTableInsert. Auto is the it_auto key that chRecord.itAuto and bshRecord.itAuto point
    ''' back to. A structure declared without calling Initialize has Nothing in every string.
    ''' Initialize sets them to "" but puts "0" in Ing, Np and Dc.
    ''' </summary>
    Public Structure itRecord	'인수인계
        Dim Auto As Double
        Dim Chart, AdmissionDate, IbTime, Saup As String
        Dim Fymd, Jinchal, Chojae As String
        Dim Gubun, Suname, Jumin, Teymd, TeTime, bsCode As String
        Dim Chamoney, Sikdae, doLoad, ibLoad, Chamgo As String
        Dim Gongsang, Gongje, drgCode, teDaegi, Username As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim Ing, Np, Group As String
        Dim sangGubun As String
        Dim sangKumak As Double
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String
        Dim Dc, inDate, upDate, dcDate, upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc11, Etc12, Etc13, Etc14, Etc15 As String
        Dim encType As String
        '' 2022.05 건강보험 본인부담금 경감 제외
        Dim birthDay As String
        Dim Sex As String
        Dim Age As String
        '' 2024.03 질병(EXC038) - 고위험 추가
        Dim highRisk As String

        ''' 2024.03 재정집계 기준 증가
        Dim Etc16 As String
        Dim Etc17 As String
        Dim Etc18 As String
        Dim Etc19 As String
        Dim Etc20 As String

        ''' 2024.06 보호자 2명 추가
        Dim GuardianName As String
        Dim GuardianTel As String
        Dim GuardianName2 As String
        Dim GuardianTel2 As String

        ''' 2024.09 pibo+tel전송 기준 정보
        Dim Piboname As String
        Dim Tel As String
        Dim hpTel As String

        ''' 2024.09 청구 주소기준정보
        Dim Post As String
        Dim Juso As String
        Dim wjChamgo As String

        Dim Yuhyung As String
        Dim Jongbl As String
        Dim Kwamok As String
        Dim Ptseq As String

        Sub Initialize()
            Auto = 0
            Chart = "" : AdmissionDate = "" : IbTime = "" : Saup = ""
            Fymd = "" : Jinchal = "" : Chojae = ""
            Gubun = "" : Suname = "" : Jumin = "" : Teymd = "" : TeTime = "" : bsCode = ""
            Chamoney = "" : Sikdae = "" : doLoad = "" : ibLoad = "" : Chamgo = ""
            Gongsang = "" : Gongje = "" : drgCode = "" : teDaegi = "" : Username = ""
            Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = ""
            Ing = "0" : Np = "0" : Group = "" : sangGubun = "" : sangKumak = 0
            Etc6 = "" : Etc7 = "" : Etc8 = "" : Etc9 = "" : Etc10 = ""
            Dc = "0" : inDate = "" : upDate = "" : dcDate = "" : upUser = "" : dcUser = ""
            inSign = "" : upSign = "" : dcSign = ""
            inCert = "" : upCert = "" : dcCert = ""
            Etc11 = "" : Etc12 = "" : Etc13 = "" : Etc14 = "" : Etc15 = ""
            encType = ""
            '' 2022.05 건강보험 본인부담금 경감 제외
            birthDay = "" : Sex = "" : Age = "" : highRisk = ""
            Etc16 = "" : Etc17 = "" : Etc18 = "" : Etc19 = "" : Etc20 = ""
            '' 2024.06 보호자 2명 추가
            GuardianName = "" : GuardianTel = "" : GuardianName2 = "" : GuardianTel2 = ""
            '' 2024.09 pibo+tel전송 기준 정보
            Piboname = "" : Tel = "" : hpTel = "" : Post = "" : Juso = "" : wjChamgo = ""
            Yuhyung = "" : Jongbl = "" : Kwamok = "" : Ptseq = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Holds one row of table ich: a period (Startymd..Endymd) of one stay, tied to its admission
    ''' by itAuto. It is read by chReadFromRs and written by chTableInsert and chLogTableInsert. Its
    ''' Initialize leaves Dc as "", while itRecord and bshRecord use "0". ToyakIlsu and bonKumak are
    ''' numbers and are written into SQL without quotes.
    ''' </summary>
    Public Structure chRecord	'교체
        Dim Auto, itAuto As Double
        Dim Chart, AdmissionDate, Saup, Yuhyung, Startymd, Endymd As String
        Dim Jabo, Kwamok, Gubun As String
        Dim ToyakIlsu As Long
        Dim TeTime, simChk, Etc1, Etc2, Sang As String
        Dim bonKumak As Double
        Dim Etc3, Etc4, Etc5, Etc6, Etc7, Etc8, Etc9, Etc10 As String
        Dim Dc, inDate, upDate, dcDate, inUser, upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc11, Etc12, Etc13, Etc14, Etc15 As String
        Sub Initialize() '레코드 초기화
            Auto = 0 : itAuto = 0 : Chart = "" : AdmissionDate = "" : Saup = "" : Yuhyung = ""
            Startymd = "" : Endymd = "" : Jabo = "" : Kwamok = "" : Gubun = ""
            ToyakIlsu = 0 : TeTime = "" : simChk = "" : Etc1 = "" : Etc2 = "" : Sang = ""
            bonKumak = 0 : Etc3 = "" : Etc4 = "" : Etc5 = "" : Etc6 = "" : Etc7 = ""
            Etc8 = "" : Etc9 = "" : Etc10 = "" : Dc = "" : inDate = "" : upDate = ""
            dcDate = "" : inUser = "" : upUser = "" : dcUser = "" : inSign = "" : upSign = ""
            dcSign = "" : inCert = "" : upCert = "" : dcCert = ""
            Etc11 = "" : Etc12 = "" : Etc13 = "" : Etc14 = "" : Etc15 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one row of table bsh: a room or office change of a stay on date Ymd. The from-fields
    ''' keep the office and room that applied before the change, and the request/reply pair has its
    ''' own dates, users and certs. Suname, Jumin, Sex, Nai and Teymd are not bsh columns;
    ''' bshReadFromRs fills them from the joined it row only when injukAdd is True.
    ''' </summary>
    Public Structure bshRecord '추가정보
        Dim Auto, itAuto As Double
        Dim Chart, AdmissionDate, Ymd, bsCode, Etc1, Etc2, Etc3, Jinchal, Time, Sayu As String
        Dim Dc, inDate, upDate, dcDate, inUser, upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc4, Etc5 As String
        Dim Gubun As String
        Dim fromJinchal As String
        Dim fromBsCode As String
        Dim Status, Request, Reply, reqDate, repDate, reqUser, repUser, reqSign, repSign, reqCert, repCert As String
        Dim Etc6, Etc7, Etc8, Etc9, Etc10 As String
        Dim Requests() As String '레코드 자체의 요청내용
        Dim Replys() As String '레코드 자체의 답변내용
        Dim Suname, Jumin, Sex, Nai, Teymd As String '비교자료(환자정보)
        Sub Initialize() '레코드 초기화
            Auto = 0 : itAuto = 0 : Chart = "" : AdmissionDate = "" : Ymd = "" : bsCode = "" : Etc1 = ""
            Etc2 = "" : Etc3 = "" : Jinchal = "" : Time = "" : Sayu = "" : Dc = "0" : inDate = ""
            upDate = "" : dcDate = "" : inUser = "" : upUser = "" : dcUser = "" : inSign = "" : upSign = ""
            dcSign = "" : inCert = "" : upCert = "" : dcCert = "" : Etc4 = "" : Etc5 = "" : Gubun = "" : fromJinchal = "" : fromBsCode = ""
            Status = "" : Request = "" : Reply = "" : reqDate = "" : repDate = "" : reqUser = "" : repUser = "" : reqSign = "" : repSign = "" : reqCert = "" : repCert = ""
            Etc6 = "" : Etc7 = "" : Etc8 = "" : Etc9 = "" : Etc10 = ""
            Suname = "" : Jumin = "" : Sex = "" : Nai = "" : Teymd = ""
            ' ReDim x(0) gives each array one element at index 0. After Initialize, reading
            ' element 0 therefore finds Nothing rather than failing on a null array.
            ReDim Requests(0)
            ReDim Replys(0)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one row of table stayoverlist, a leave taken during a stay. stayIndexNameSeek labels
    ''' Index, and stayCheckNameSeek labels Check. The five signatures are System.Drawing images
    ''' that stay Nothing until solReadFromRs loads them. solReadFromRs never fills indexName or
    ''' checkName.
    ''' </summary>
    Public Structure stayOverListRecord '외출/외박
        Dim Auto, itAuto As Double
        Dim Index As String
        Dim Check As String
        Dim Saup As String
        Dim Chart As String
        Dim AdmissionDate As String
        Dim Symd As String
        Dim sTime As String
        Dim Eymd As String
        Dim eTime As String
        Dim Rymd As String
        Dim rTime As String
        Dim Kwamok As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim guardianName As String
        Dim Relation As String
        Dim Tel As String
        Dim hpTel As String
        Dim patSign As Image
        Dim guardSign As Image
        Dim Reason As String
        Dim Doctor As String
        Dim Nurse As String
        Dim Damdang As String
        Dim doctorSign As Image
        Dim nurseSign As Image
        Dim damdangSign As Image
        Dim DC As String
        Dim inDate, upDate, dcDate, inUser, upUser, dcUser As String
        Dim inSign, upSign, dcSign As String
        Dim inCert, upCert, dcCert As String
        Dim Etc1, Etc2, Etc3, Etc4, Etc5 As String
        Dim indexName As String
        Dim checkName As String
        Sub Initialize()
            Auto = 0 : itAuto = 0 : Index = "" : Check = "" : Saup = "" : Chart = "" : AdmissionDate = "" : Symd = "" : sTime = ""
            Eymd = "" : eTime = "" : Rymd = "" : rTime = "" : Kwamok = "" : Suname = "" : Sex = "" : Age = "" : bsCode = "" : guardianName = ""
            Relation = "" : Tel = "" : hpTel = "" : patSign = Nothing : guardSign = Nothing : Reason = "" : Doctor = "" : Nurse = "" : Damdang = ""
            doctorSign = Nothing : nurseSign = Nothing : damdangSign = Nothing : DC = ""
            inDate = "" : upDate = "" : dcDate = "" : inUser = "" : upUser = "" : dcUser = ""
            inSign = "" : upSign = "" : dcSign = ""
            inCert = "" : upCert = "" : dcCert = ""
            Etc1 = "" : Etc2 = "" : Etc3 = "" : Etc4 = "" : Etc5 = "" : indexName = "" : checkName = ""
        End Sub
    End Structure
#End Region

#Region "Functions in This Module" '#####################################################################################

    ''' <summary>
    ''' Turns Nothing into "" and escapes the text with MySqlHelper.EscapeString, so a value
    ''' containing a quote can sit between the single quotes the callers place around it. Numbers,
    ''' table names and SQL expressions built elsewhere are spliced in without passing through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Binds a list control, passed late-bound as Object, to the station codes of the bsbase rows
    ''' with index '1'. A Dictionary wrapped in a BindingSource lists KeyValuePair items, so
    ''' DisplayMember "Value" shows the name and ValueMember "Key" yields the code. With no rows the
    ''' control is left as it was.
    ''' </summary>
    Public Sub MCombox_Bsbase(ByVal ComObj As Object)

        Dim dT As New DataTable
        Dim sSql As String = ""
        sSql &= vbLf & "SELECT bsb_station, bsb_stationname"
        sSql &= vbLf & "FROM bsbase"
        sSql &= vbLf & "WHERE bsb_index =  '1'"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count > 0 Then
            Dim sDic As New Dictionary(Of String, String)
            ' The two-space key is added first so the "all" entry heads the list. A station code
            ' equal to it, or any repeated code, makes Dictionary.Add throw.
            sDic.Add("  ", "전체")
            For Each dR As DataRow In dT.Rows
                sDic.Add(dR("bsb_station"), dR("bsb_stationname"))
            Next
            ComObj.DataSource = New BindingSource(sDic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
        End If
        dT = Nothing
    End Sub
    ''' <summary>
    ''' Lists the sub-codes of group '48' in table kt. The key is characters 3-4 of kt_code, so
    ''' '4803' becomes key '03'. The '4800' row, which would give key '00', is excluded. The query
    ''' sets no order, so items come in the order the server returns them.
    ''' </summary>
    Public Sub MCombox_Group(ByVal ComObj As Object)

        Dim dT As New DataTable
        Dim sSql As String = ""
        sSql &= vbLf & "Select substring(kt_code, 3,2) as kt_code, kt_myung"
        sSql &= vbLf & "from kt"
        sSql &= vbLf & "WHERE substring(kt_code,1,2) = '48'"
        sSql &= vbLf & "AND substring(kt_code, 3,2) <> '00'"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count > 0 Then
            Dim sDic As New Dictionary(Of String, String)
            For Each dR As DataRow In dT.Rows
                sDic.Add(dR("kt_code"), dR("kt_myung"))
            Next
            ComObj.DataSource = New BindingSource(sDic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
        End If
        dT = Nothing
    End Sub
    ''' <summary>
    ''' Lists doctors whose doctor_jungji is blank. With All True every such doctor is listed;
    ''' otherwise the module field Hanbang picks the kwamok range below '80' or from '80' up. The
    ''' comparison is on text, so '08' and '79' fall below while '80' and '81' fall above. The first
    ''' item is then selected.
    ''' </summary>
    Public Sub MCombox_Doctor(ByVal ComObj As Object, Optional All As Boolean = False)

        Dim dT As New DataTable
        Dim sSql As String = ""
        sSql &= vbLf & "SELECT doctor_code as Code, doctor_myung as Myung"
        sSql &= vbLf & "FROM doctor"
        sSql &= vbLf & "WHERE doctor_jungji = ''"
        If All = False Then
            If Hanbang = False Then
                sSql &= vbLf & " AND doctor_Kwamok < '80'"
            Else
                sSql &= vbLf & " AND doctor_Kwamok >= '80'"
            End If
        End If
        sSql &= vbLf & "  "
        sSql &= vbLf & "ORDER BY doctor_code"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count > 0 Then
            Dim sDic As New Dictionary(Of String, String)
            For Each dR As DataRow In dT.Rows
                ' A doctor code can have several rows. Because the rows are ordered by code, only
                ' the first row of each code is kept, and Add never meets a repeated key.
                If sDic.Keys.Contains(dR("Code")) Then Continue For
                sDic.Add(dR("Code"), dR("Myung"))
            Next
            ComObj.DataSource = New BindingSource(sDic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ComObj.SelectedIndex = 0
        End If
        dT = Nothing
    End Sub
    ''' <summary>
    ''' Lists the distinct doctor_saup values of the branch chosen by tHanbang, each shown with a
    ''' suffix. Zero rows hides only ComObj and leaves LabObj untouched. One row is still bound and
    ''' selected, so its value stays readable, but both controls are hidden since there is no choice
    ''' to make. Two or more rows show both controls.
    ''' </summary>
    Public Sub MCombox_Saup(ByVal ComObj As Object, ByVal LabObj As Object, Optional tHanbang As Boolean = False)

        Dim dT As New DataTable
        Dim sSql As String = ""
        sSql &= vbLf & "SELECT DISTINCT doctor_saup"
        sSql &= vbLf & "FROM doctor "
        If tHanbang = True Then
            sSql &= vbLf & " WHERE doctor_kwamok >= '80' "
        Else
            sSql &= vbLf & " WHERE doctor_kwamok < '80' "
        End If
        sSql &= vbLf & " ORDER BY doctor_saup ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count = 0 Then
            ComObj.Visible = False
            Exit Sub
        End If

        Dim sDic As New Dictionary(Of String, String)
        For Each dR As DataRow In dT.Rows
            sDic.Add(dR("doctor_saup"), dR("doctor_saup") & " 사업자")
        Next
        ComObj.DataSource = New BindingSource(sDic, Nothing)
        ComObj.DisplayMember = "Value"
        ComObj.ValueMember = "Key"
        ComObj.SelectedIndex = 0
        If dT.Rows.Count = 1 Then
            LabObj.Visible = False
            ComObj.Visible = False
        Else
            LabObj.Visible = True
            ComObj.Visible = True
        End If

        dT = Nothing
    End Sub

    ''' <summary>
    ''' Follows the same pattern as MCombox_Group, for group '16', ordered by kt_code and using
    ''' MySQL MID. SelectedIndex -1 leaves nothing chosen, so the user must pick an item.
    ''' </summary>
    Public Sub MCombox_Kwamok(ByVal ComObj As Object)

        Dim dT As New DataTable
        Dim sSql As String = ""
        sSql &= vbLf & "SELECT mid(kt_code, 3,2) as Code, kt_myung as Myung"
        sSql &= vbLf & "FROM kt"
        sSql &= vbLf & "WHERE mid(kt_code,1,2) = '16'"
        sSql &= vbLf & " AND mid(kt_code, 3,2) <> '00'"
        sSql &= vbLf & "ORDER BY kt_code"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count > 0 Then
            Dim sDic As New Dictionary(Of String, String)
            For Each dR As DataRow In dT.Rows
                sDic.Add(dR("Code"), dR("Myung"))
            Next
            ComObj.DataSource = New BindingSource(sDic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ComObj.SelectedIndex = -1
        End If
        dT = Nothing
    End Sub

    ''' <summary>
    ''' Lists the doctors in office today, with checkYmd as yyyyMMdd text. A row qualifies if it is
    ''' not stopped and its doctor_ymd is on or before today, or if it is stopped and its range
    ''' doctor_ymd..doctor_jungji contains today. A "99" entry heads the list and is selected.
    ''' </summary>
    Public Sub MCombox_Jinchal(ByVal ComObj As Object, Optional tHanbang As Boolean = False)


        Dim dT As DataTable
        Dim sSql As String = ""
        Dim sDic As Dictionary(Of String, String)
        Dim checkYmd As String = Date.Now.ToString("yyyyMMdd")

        ' TypeOf ... = Nothing is True when the control is not of that type, because Nothing
        ' compares as False. Any object that is neither of the two combo kinds therefore returns
        ' at once.
        If TypeOf ComObj Is ComboBox = Nothing And TypeOf ComObj Is DevComponents.DotNetBar.Controls.ComboBoxEx = Nothing Then Exit Sub

        sSql = " SELECT DISTINCT doctor_code, doctor_myung "
        sSql &= " FROM doctor "
        sSql &= " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & checkYmd & "' ) "
        sSql &= " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & checkYmd & "' AND doctor_jungji >= '" & checkYmd & "' )) "

        sSql &= " ORDER BY doctor_code ASC, doctor_ymd DESC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count > 0 Then
            sDic = New Dictionary(Of String, String)
            sDic.Add("99", "99 전 체")
            For Each dR As DataRow In dT.Rows
                ' DISTINCT applies to code and name together. A code that appears with two names,
                ' or a doctor coded "99", reaches Add twice and makes it throw.
                sDic.Add(dR("doctor_code"), dR("doctor_code") & " " & dR("doctor_myung"))
            Next

            'Combo에 연결
            ComObj.DataSource = New BindingSource(sDic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ComObj.SelectedIndex = 0
        End If
        dT = Nothing

        ' The selection is repeated against the control's own Items. This also covers a control
        ' that already held items when the query returned no rows.
        If ComObj.Items.Count > 0 Then ComObj.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Formats a bed code for display. Gu 0 splits it into 3, 4 and 2 characters, so "ABCDEFGHI"
    ''' becomes "ABC/DEFG/HI". Gu 1 takes characters 5-7 as a number and pads it to three digits
    ''' before the literal suffix: "12300045" gives 4, shown as "004" plus the suffix. Non-numeric
    ''' characters there make CInt throw. Any other Gu, or an empty Str, returns Str unchanged.
    ''' </summary>
    Public Function Bstrim(ByVal Str As String, ByVal Gu As Integer) As String

        If Str = "" Then Return Str
        If Gu = 0 Then
            Str = Left(Str, 3) & "/" & Mid(Str, 4, 4) & "/" & Mid(Str, 8, 2)
        ElseIf Gu = 1 Then
            Str = Format(CInt(Mid(Str, 5, 3)), "000호")
        End If

        Return Str
    End Function

    ''' <summary>
    ''' Names the chart's d-table; there is one table per block of 1000 charts, prefixed "hd" when
    ''' tHanbang is True. A numeric chart moves up past its block: 12345 \ 1000 = 12, and
    ''' (12+1)*1000 = 13000, giving "d00013000". 12000 also gives 13000, and 999 gives "d00001000".
    ''' A non-numeric chart is used as it stands. CInt overflows for charts of about 2.1 billion and
    ''' above.
    ''' </summary>
    Public Function DDTABLESeek(ByVal Chart As String, Optional tHanbang As Boolean = False) As String

        Dim Temp As String = ""
        Dim sTable As String

        If IsNumeric(Chart) = True Then
            Temp = CStr(((CLng(Chart) \ 1000) + 1) * 1000)
            Temp = Format(CInt(Temp), "00000000")
        Else
            Temp = Chart
        End If
        If tHanbang = True Then
            sTable = "hd" & Temp
        Else
            sTable = "d" & Temp
        End If

        DDTABLESeek = sTable

    End Function

    ''' <summary>
    ''' Appends a copy of chR to ichlog. ch_logauto is sent as NULL so the table numbers the copy,
    ''' ch_date is the server time as yyyyMMddHHmmss, and ch_computer is COMNAME. The column list
    ''' and the VALUES list are matched by position, so a column added to one must be added to the
    ''' other at the same place.
    ''' </summary>
    Public Sub chLogTableInsert(ByVal chR As chRecord, ByVal logIndex As String, ByVal nUser As String)

        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "REPLACE INTO ichlog "
        sSql &= vbLf & "      ( ch_logauto, ch_date, ch_computer, ch_auto, ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun"
        sSql &= vbLf & "      , ch_toyakilsu, ch_tetime, ch_simchk, ch_etc1, ch_etc2, ch_sang, ch_bonkumak, ch_etc3, ch_etc4, ch_etc5, ch_etc6, ch_etc7, ch_etc8, ch_etc9"
        sSql &= vbLf & "      , ch_etc10, ch_dc, ch_indate, ch_update, ch_dcdate, ch_inuser, ch_upuser, ch_dcuser, ch_insign, ch_upsign, ch_dcsign, ch_incert, ch_upcert"
        sSql &= vbLf & "      , ch_dccert, ch_etc11, ch_etc12, ch_etc13, ch_etc14, ch_etc15 ) "
        sSql &= vbLf & "VALUES ( "
        sSql = String.Format("{0}{1}      NULL, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{2}', {3}, {4}, '{5}', '{6}', '{7}'", sSql, vbLf, SqlText(COMNAME), chR.Auto, chR.itAuto, SqlText(chR.Chart), SqlText(chR.AdmissionDate), SqlText(chR.Saup))
        sSql &= vbLf & "    , '" & SqlText(chR.Yuhyung) & "', '" & SqlText(chR.Startymd) & "', '" & SqlText(chR.Endymd) & "', '" & SqlText(chR.Jabo) & "', '" & SqlText(chR.Kwamok) & "', '" & SqlText(chR.Gubun) & "', " & chR.ToyakIlsu & ""
        sSql &= vbLf & "    , '" & SqlText(chR.TeTime) & "', '" & SqlText(chR.simChk) & "', '" & SqlText(chR.Etc1) & "', '" & SqlText(chR.Etc2) & "', '" & SqlText(chR.Sang) & "', " & chR.bonKumak & ", '" & SqlText(chR.Etc3) & "', '" & SqlText(chR.Etc4) & "'"
        ' At this position logIndex fills ch_etc10, so chR.Etc10 is not kept in the log, and ch_dc
        ' is always '0'.
        sSql &= vbLf & "    , '" & SqlText(chR.Etc5) & "', '" & SqlText(chR.Etc6) & "', '" & SqlText(chR.Etc7) & "', '" & SqlText(chR.Etc8) & "', '" & SqlText(chR.Etc9) & "', '" & SqlText(logIndex) & "', '0'"
        ' ch_indate is the current server time and ch_inuser is nUser, not the values in chR. The
        ' update and discontinue users and dates and the three certs are blank, and the three sign
        ' columns are NULL.
        sSql &= vbLf & "    , DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(nUser) & "', '', '', NULL, NULL, NULL, '', '', ''"
        sSql &= vbLf & "    , '" & SqlText(chR.Etc11) & "', '" & SqlText(chR.Etc12) & "', '" & SqlText(chR.Etc13) & "', '" & SqlText(chR.Etc14) & "', '" & SqlText(chR.Etc15) & "') "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)

    End Sub
    ''' <summary>
    ''' Appends a copy of bshR to bshlog the same way: a NULL log id, the server timestamp and
    ''' COMNAME, then the row's values by position. bsh_dc is '0', bsh_indate is the current time
    ''' and bsh_inuser is nUser.
    ''' </summary>
    Public Sub bshLogTableInsert(ByVal bshR As bshRecord, ByVal logIndex As String, ByVal nUser As String)

        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "REPLACE INTO bshlog "
        sSql &= vbLf & "       ( bsh_logauto, bsh_date, bsh_computer, bsh_auto, bsh_itauto, bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_etc1, bsh_etc2, bsh_etc3, bsh_jinchal"
        sSql &= vbLf & "       , bsh_time, bsh_sayu, bsh_dc, bsh_indate, bsh_update, bsh_dcdate, bsh_inuser, bsh_upuser, bsh_dcuser, bsh_insign, bsh_upsign, bsh_dcsign"
        sSql &= vbLf & "       , bsh_incert, bsh_upcert, bsh_dccert, bsh_etc4, bsh_etc5, bsh_gubun, bsh_fromjinchal, bsh_frombscode, bsh_status, bsh_request, bsh_reply"
        sSql &= vbLf & "       , bsh_reqdate, bsh_repdate, bsh_requser, bsh_repuser, bsh_reqsign, bsh_repsign, bsh_reqcert, bsh_repcert, bsh_etc6, bsh_etc7, bsh_etc8"
        sSql &= vbLf & "       , bsh_etc9, bsh_etc10 ) "
        sSql &= vbLf & " VALUES ( "
        sSql = String.Format("{0}{1}          NULL, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{2}', {3}, {4}, '{5}', '{6}', '{7}'", sSql, vbLf, SqlText(COMNAME), bshR.Auto, bshR.itAuto, SqlText(bshR.Chart), SqlText(bshR.AdmissionDate), SqlText(bshR.Ymd))
        sSql &= vbLf & "       , '" & SqlText(bshR.bsCode) & "', '" & SqlText(bshR.Etc1) & "', '" & SqlText(bshR.Etc2) & "', '" & SqlText(bshR.Etc3) & "', '" & SqlText(bshR.Jinchal) & "', '" & SqlText(bshR.Time) & "', '" & SqlText(bshR.Sayu) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(nUser) & "'"
        ' logIndex lands in bsh_etc4, so bshR.Etc4 is not logged. The sign columns (insign, upsign
        ' and dcsign here, reqsign and repsign two lines below) are written as NULL.
        sSql &= vbLf & "       , '', '', NULL, NULL, NULL, '', '', '', '" & SqlText(logIndex) & "', '" & SqlText(bshR.Etc5) & "', '" & SqlText(bshR.Gubun) & "', '" & SqlText(bshR.fromJinchal) & "'"
        sSql &= vbLf & "       , '" & SqlText(bshR.fromBsCode) & "',  '" & SqlText(bshR.Status) & "', '" & SqlText(bshR.Request) & "', '" & SqlText(bshR.Reply) & "', '" & SqlText(bshR.reqDate) & "', '" & SqlText(bshR.repDate) & "'"
        sSql &= vbLf & "       , '" & SqlText(bshR.reqUser) & "', '" & SqlText(bshR.repUser) & "', NULL, NULL, '" & SqlText(bshR.reqCert) & "', '" & SqlText(bshR.repCert) & "', '" & SqlText(bshR.Etc6) & "', '" & SqlText(bshR.Etc7) & "'"
        sSql &= vbLf & "       , '" & SqlText(bshR.Etc8) & "', '" & SqlText(bshR.Etc9) & "', '" & SqlText(bshR.Etc10) & "' ) "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)

    End Sub
    ''' <summary>
    ''' Appends a copy of itR to itlog with a NULL log id, the server timestamp and COMNAME. Several
    ''' columns are not taken from itR: it_tedaegi and it_etc4 are '0', it_username is mUser.ID,
    ''' it_dc is '0', it_indate is the current time, the sign columns are NULL, and it_enctype is
    ''' WSREC.Setup237 rather than itR.encType.
    ''' </summary>
    Public Sub itLogTableInsert(ByVal itR As itRecord, ByVal mUser As pelnodexVarSetup.clsVarSetup.userRecord)

        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "REPLACE INTO itlog "
        sSql &= vbLf & "      ( it_logauto, it_date, it_computer, it_auto, it_chart, it_ibymd, it_ibtime, it_saup, it_fymd, it_jinchal, it_chojae, it_gubun, it_suname, it_jumin"
        sSql &= vbLf & "      , it_teymd, it_tetime, it_bscode, it_chamoney, it_sikdae, it_doload, it_ibload, it_chamgo, it_gongsang, it_gongje, it_drgcode, it_tedaegi"
        sSql &= vbLf & "      , it_username, it_etc1, it_etc2, it_etc3, it_etc4, it_etc5, it_ing, it_np, it_group, it_sanggubun, it_sangkumak, it_etc6, it_etc7, it_etc8"
        sSql &= vbLf & "      , it_etc9, it_etc10, it_dc, it_indate, it_update, it_dcdate, it_upuser, it_dcuser, it_insign, it_upsign, it_dcsign, it_incert, it_upcert"
        sSql &= vbLf & "      , it_dccert, it_etc11, it_etc12, it_etc13, it_etc14, it_etc15, it_enctype ) "
        sSql &= vbLf & " VALUES ( "
        sSql = String.Format("{0}{1}        NULL, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{2}', {3}, '{4}', '{5}', '{6}', '{7}'", sSql, vbLf, SqlText(COMNAME), itR.Auto, SqlText(itR.Chart), SqlText(itR.AdmissionDate), SqlText(itR.IbTime), SqlText(itR.Saup))
        ' Encryptsql's result is spliced in with neither quotes nor SqlText, so it must already be
        ' a complete SQL expression for the jumin column.
        sSql &= vbLf & "      , '" & SqlText(itR.Fymd) & "', '" & SqlText(itR.Jinchal) & "', '" & SqlText(itR.Chojae) & "', '" & SqlText(itR.Gubun) & "', '" & SqlText(itR.Suname) & "', " & Encryptsql(itR.Jumin) & ", '" & SqlText(itR.Teymd) & "'"
        sSql &= vbLf & "      , '" & SqlText(itR.TeTime) & "', '" & SqlText(itR.bsCode) & "', '" & SqlText(itR.Chamoney) & "', '" & SqlText(itR.Sikdae) & "', '" & SqlText(itR.doLoad) & "', '" & SqlText(itR.ibLoad) & "', '" & SqlText(itR.Chamgo) & "'"
        sSql &= vbLf & "      , '" & SqlText(itR.Gongsang) & "', '" & SqlText(itR.Gongje) & "', '" & SqlText(itR.drgCode) & "', '0', '" & SqlText(mUser.ID) & "', '" & SqlText(itR.Etc1) & "', '" & SqlText(itR.Etc2) & "', '" & SqlText(itR.Etc3) & "'"
        sSql &= vbLf & "      , '0', '" & SqlText(itR.Etc5) & "', '" & SqlText(itR.Ing) & "', '" & SqlText(itR.Np) & "', '" & SqlText(itR.Group) & "', '" & SqlText(itR.sangGubun) & "', " & itR.sangKumak & ", '" & SqlText(itR.Etc6) & "'"
        sSql &= vbLf & "      , '" & SqlText(itR.Etc7) & "', '" & SqlText(itR.Etc8) & "', '" & SqlText(itR.Etc9) & "', '" & SqlText(itR.Etc10) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', ''"
        sSql &= vbLf & "      , NULL, NULL, NULL, '', '', '', '" & SqlText(itR.Etc11) & "', '" & SqlText(itR.Etc12) & "', '" & SqlText(itR.Etc13) & "', '" & SqlText(itR.Etc14) & "','" & SqlText(itR.Etc15) & "'"
        sSql &= vbLf & "      , '" & SqlText(WSREC.Setup237) & "' ) "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Adds a row to ich from chR. ch_auto is sent as NULL, so chR.Auto is ignored and the table
    ''' assigns the id; ichAutoSeek reads it back on the same connection, before any other insert.
    ''' ch_dc is '0', ch_indate is the server time, ch_inuser is chR.inUser, and the sign columns
    ''' are NULL.
    ''' </summary>
    Public Sub chTableInsert(ByVal chR As chRecord)

        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "REPLACE INTO ich "
        sSql &= vbLf & "      ( ch_auto, ch_itauto, ch_chart, ch_ibymd, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_jabo, ch_kwamok, ch_gubun, ch_toyakilsu"
        sSql &= vbLf & "      , ch_tetime, ch_simchk, ch_etc1, ch_etc2, ch_sang, ch_bonkumak, ch_etc3, ch_etc4, ch_etc5, ch_etc6, ch_etc7, ch_etc8, ch_etc9, ch_etc10"
        sSql &= vbLf & "      , ch_dc, ch_indate, ch_update, ch_dcdate, ch_inuser, ch_upuser, ch_dcuser, ch_insign, ch_upsign, ch_dcsign, ch_incert, ch_upcert, ch_dccert"
        sSql &= vbLf & "      , ch_etc11, ch_etc12, ch_etc13, ch_etc14, ch_etc15 ) "
        sSql &= vbLf & " VALUES ( "
        sSql &= vbLf & "        NULL, " & chR.itAuto & ", '" & SqlText(chR.Chart) & "', '" & SqlText(chR.AdmissionDate) & "', '" & SqlText(chR.Saup) & "', '" & SqlText(chR.Yuhyung) & "', '" & SqlText(chR.Startymd) & "', '" & SqlText(chR.Endymd) & "'"
        sSql &= vbLf & "      , '" & SqlText(chR.Jabo) & "', '" & SqlText(chR.Kwamok) & "', '" & SqlText(chR.Gubun) & "', " & chR.ToyakIlsu & ", '" & SqlText(chR.TeTime) & "', '" & SqlText(chR.simChk) & "', '" & SqlText(chR.Etc1) & "'"
        sSql &= vbLf & "      , '" & SqlText(chR.Etc2) & "', '" & SqlText(chR.Sang) & "', " & chR.bonKumak & ", '" & SqlText(chR.Etc3) & "', '" & SqlText(chR.Etc4) & "', '" & SqlText(chR.Etc5) & "', '" & SqlText(chR.Etc6) & "', '" & SqlText(chR.Etc7) & "'"
        sSql &= vbLf & "      , '" & SqlText(chR.Etc8) & "', '" & SqlText(chR.Etc9) & "', '" & SqlText(chR.Etc10) & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(chR.inUser) & "', '', ''"
        sSql &= vbLf & "      , NULL, NULL, NULL, '', '', '', '" & SqlText(chR.Etc11) & "', '" & SqlText(chR.Etc12) & "', '" & SqlText(chR.Etc13) & "', '" & SqlText(chR.Etc14) & "', '" & SqlText(chR.Etc15) & "') "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)

    End Sub

    ''' <summary>
    ''' Returns LAST_INSERT_ID(), the id of the last row inserted in myCon's session, so it must run
    ''' right after the insert and on the same connection. The FROM clause only decides whether a
    ''' row comes back: an empty esTbl gives 0 even after an insert elsewhere. LIMIT 1 keeps the
    ''' result to one row.
    ''' </summary>
    Public Function esAutoSeek(ByVal esTbl As String) As Double

        Dim oDS As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT LAST_INSERT_ID() AS esauto"
        sSql &= vbLf & "FROM " & esTbl & " "
        sSql &= " LIMIT 1 "

        oDS = My_SELECT(myCon, sSql, WSREC.DBDir)
        If oDS.Rows.Count = 0 Then
            esAutoSeek = 0
        Else
            esAutoSeek = oDS.Rows(0).Item("esauto")
        End If
        oDS = Nothing

    End Function

    ''' <summary>
    ''' After trimming, the codes "1" to "6" get fixed labels. Any other value, blank included,
    ''' gives "".
    ''' </summary>
    Public Function specifyNameSeek(ByVal Gubun As String) As String

        specifyNameSeek = ""
        Select Case Trim(Gubun)
            Case "1" : specifyNameSeek = "폐렴"
            Case "2" : specifyNameSeek = "패혈증"
            Case "3" : specifyNameSeek = "ICU"
            Case "4" : specifyNameSeek = "격리실"
            Case "5" : specifyNameSeek = "외과적수술"
            Case "6" : specifyNameSeek = "체내출혈"
        End Select

    End Function

    ''' <summary>
    ''' "1" and "2" have their own labels. Every other value, blank included, gets the third label,
    ''' unlike specifyNameSeek, which returns "".
    ''' </summary>
    Public Function gubunNameSeek(ByVal Gubun As String) As String

        Select Case Trim(Gubun)
            Case "1" : gubunNameSeek = "중간"
            Case "2" : gubunNameSeek = "퇴원"
            Case Else : gubunNameSeek = "계속"
        End Select


    End Function

    ''' <summary>
    ''' Codes "1" to "3" name the kind of change, with "3" labelled as the combination of "1" and
    ''' "2". Any other value, blank included, gets the label for the entry recorded at admission.
    ''' </summary>
    Public Function bshGubunNameSeek(ByVal bshGubun As String) As String

        Select Case Trim(bshGubun)
            Case "1" : bshGubunNameSeek = "병실변경"
            Case "2" : bshGubunNameSeek = "진료실변경"
            Case "3" : bshGubunNameSeek = "병실+진료실변경"
            Case Else : bshGubunNameSeek = "입원시등록"
        End Select

    End Function

    ''' <summary>
    ''' Codes "1" to "5" after trimming have labels; anything else gives "".
    ''' </summary>
    Public Function consultNameSeek(ByVal Gubun As String) As String

        Select Case Trim(Gubun)
            Case "1" : consultNameSeek = "타유형입원"
            Case "2" : consultNameSeek = "정신과협진"
            Case "3" : consultNameSeek = "타상병진료"
            Case "4" : consultNameSeek = "양한방협진"
            Case "5" : consultNameSeek = "보훈일반질환"
            Case Else : consultNameSeek = ""
        End Select

    End Function

    '' 2023.05 대상자 추가
    Public Function ktNameSeek(ByVal ktCode As String) As String

        ' Looks up the name of a full kt_code such as '1601' and trims it. It gives "" when no row
        ' matches, and the first row when several match.
        Dim oDS As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT kt_myung"
        sSql &= vbLf & "FROM kt "
        sSql &= vbLf & "WHERE kt_code = '" & SqlText(ktCode) & "' "

        oDS = My_SELECT(myCon, sSql, WSREC.DBDir)
        If oDS.Rows.Count = 0 Then
            ktNameSeek = ""
        Else
            ktNameSeek = Trim(oDS.Rows(0).Item("kt_myung") & "")
        End If

        oDS = Nothing

    End Function
    ''' <summary>
    ''' Only "1" and "3" have labels; "2" and every other value return "".
    ''' </summary>
    Public Function ldrgNameSeek(ByVal Gubun As String) As String

        ldrgNameSeek = ""
        Select Case Trim(Gubun)
            Case "1" : ldrgNameSeek = "정액"
            Case "3" : ldrgNameSeek = "특정"
        End Select


    End Function

    ''' <summary>
    ''' Only "1" gives a label; anything else returns "".
    ''' </summary>
    Public Function endNameSeek(ByVal Gubun As String) As String

        endNameSeek = ""

        Select Case Trim(Gubun)
            Case "1" : endNameSeek = "종료"
        End Select

    End Function

    ''' <summary>
    ''' The match ignores case through UCase but does not trim, so " F013" matches nothing and
    ''' returns "".
    ''' </summary>
    Public Function vCodeNameSeek(ByVal vCode As String) As String

        vCodeNameSeek = ""

        Select Case UCase(vCode)
            Case "F013" : vCodeNameSeek = "제왕절개 분만에 대한 입원진료 본인부담률 5% 대상자"
            Case "F014" : vCodeNameSeek = "16일이상 장기입원이 불가피한 경우"
            Case "F017" : vCodeNameSeek = "장기등 기증자의 장기등 적출에 대한 요양급여비용"
            Case "F021" : vCodeNameSeek = "난임진료에 대한 요양급여비용"
            Case "F023" : vCodeNameSeek = "연장승인(선택의료기관) 미신청자(불승인자)"
            Case "Z000" : vCodeNameSeek = "임플란트(65세이상)"
            Case "Z001" : vCodeNameSeek = "틀니수리(65세이상)"
            Case "Z002" : vCodeNameSeek = "코로나19 본인부담지원대상"
            Case "Z003" : vCodeNameSeek = "타상병(희귀난치성질환-공상H)"
            Case "Z004" : vCodeNameSeek = "보훈감면적용안함 "
            Case "Z008" : vCodeNameSeek = "코로나19 타상병(호스피스 입원시)"
            Case "Z009" : vCodeNameSeek = "코로나19 본인부담지원대상(식대포함)"
            Case Else : vCodeNameSeek = ""
        End Select

    End Function

    ''' <summary>
    ''' Finds the admission by chart and admission date and fills titR through itReadFromRs. The
    ''' select adds Decryptsql's expression under the alias itjumin, which itReadFromRs needs. With
    ''' no match it returns False and leaves titR as the caller passed it, without initializing it.
    ''' If several rows match, the first one returned is used.
    ''' </summary>
    Public Function itReadFromChart(ByRef titR As itRecord, ByVal Chart As String, ByVal Ibymd As String) As Boolean

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT *, " & Decryptsql("it_jumin", "itjumin") & ""
        sSql &= vbLf & " FROM it "
        sSql &= vbLf & "WHERE it_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND it_ibymd = '" & SqlText(Ibymd) & "' "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            dT = Nothing
            itReadFromChart = False
            Exit Function
        End If

        Dim dR As DataRow = dT.Rows(0)
        titR = itReadFromRs(dR)

        dT = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Checks that bed number Bed exists in room Dong/Sil on date Ymd, using the first bs row whose
    ''' period bs_symd..bs_eymd contains Ymd. It returns False with a message when no room row
    ''' exists, or when Bed is above bs_bed. With bs_bed "4", Bed "5" fails and "4" passes. Val
    ''' turns non-numeric text into 0, so a blank Bed always passes.
    ''' </summary>
    Public Function maxBedSeek(ByVal Dong As String, ByVal Sil As String, ByVal Bed As String, ByVal Ymd As String) As Boolean

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT bs_bed FROM bs "
        sSql &= vbLf & "WHERE bs_dong= '" & SqlText(Dong) & "' "
        sSql &= vbLf & "  AND bs_sil = '" & SqlText(Sil) & "' "
        sSql &= vbLf & "  AND bs_symd <= '" & SqlText(Ymd) & "' "
        sSql &= vbLf & "  AND bs_eymd >= '" & SqlText(Ymd) & "' "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            MsgBox("등록된 병실이 아닙니다.!!", MsgBoxStyle.Information, "한 빛 시 스 템 (주)")
            Return False
        End If
        If Val(Trim(dT.Rows(0).Item("bs_bed") & "")) < Val(Bed) Then
            MsgBox("등록된 병상을 초과하였습니다.!!", MsgBoxStyle.Information, "한 빛 시 스 템 (주)")
            Return False
        End If

        dT = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Returns the date of the stay's next change after Ymd, or "" when none follows. Dashes are
    ''' removed first, so "2024-03-05" is compared as "20240305". The test is strictly greater, so a
    ''' change on Ymd itself is not returned.
    ''' </summary>
    Public Function bshYmdSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As String

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT bsh_ymd FROM bsh "
        sSql &= vbLf & "WHERE bsh_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND bsh_ibymd = '" & SqlText(Replace(Ibymd, "-", "")) & "' "
        sSql &= vbLf & "  AND bsh_ymd > '" & SqlText(Replace(Ymd, "-", "")) & "' "
        sSql &= vbLf & "ORDER BY bsh_ymd ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count < 1 Then
            bshYmdSeek = ""
        Else
            bshYmdSeek = Trim(dT.Rows(0).Item("bsh_ymd") & "")
        End If

        dT.Dispose()
        dT = Nothing

    End Function

    ''' <summary>
    ''' Builds the station's wards as quoted, escaped, comma-separated text for an SQL IN clause:
    ''' wards 301 and 302 give "'301', '302'". It returns "" when the station has no wards, so a
    ''' caller must check for that before writing IN ( ).
    ''' </summary>
    Public Function stationSeek(ByVal Station As String) As String

        Dim dT As New DataTable
        Dim dR As DataRow
        Dim sSql As String
        Dim sTmp As String = ""

        sSql = ""
        sSql &= vbLf & "SELECT bsb_ward"
        sSql &= vbLf & " FROM bsbase"
        sSql &= vbLf & "WHERE bsb_index = '2'"
        sSql &= vbLf & "  AND bsb_station = '" & SqlText(Station) & "'"
        sSql &= vbLf & "ORDER BY bsb_ward ASC"
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count = 0 Then
            dT = Nothing
            Return ""
        End If

        For i As Integer = 0 To dT.Rows.Count - 1
            dR = dT.Rows(i)
            If Trim(sTmp) = "" Then
                sTmp = "'" & SqlText(Trim(dR("bsb_ward") & "")) & "'"
            Else
                sTmp &= ", '" & SqlText(Trim(dR("bsb_ward") & "")) & "'"
            End If
        Next

        dT = Nothing
        Return sTmp
    End Function

    ''' <summary>
    ''' Works as the reverse of stationSeek: it returns a ward's station from the bsbase rows with
    ''' index '2'. It gives "" for an unknown ward and the first row when several match.
    ''' </summary>
    Public Function bsStationSeek(ByVal Ward As String) As String

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT bsb_station"
        sSql &= vbLf & "FROM bsbase "
        sSql &= vbLf & "WHERE bsb_index = '2' "
        sSql &= vbLf & "  AND bsb_ward = '" & SqlText(Ward) & "' "
        sSql &= vbLf & "ORDER BY bsb_ward ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            bsStationSeek = ""
        Else
            bsStationSeek = Trim(dT.Rows(0).Item("bsb_station") & "")
        End If

        dT = Nothing
    End Function

    ''' <summary>
    ''' Finds the stay's bsh row on Ymd and returns its bsh_auto, passing bsh_status out through
    ''' Status. When no row exists it returns 0 and sets Status to "0". Status alone therefore
    ''' cannot tell a missing row from a row whose status is "0"; check the returned id.
    ''' </summary>
    Public Function bshAutoSeek(ByVal itAuto As Double, ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, Optional ByRef Status As String = "0") As Double

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT bsh_auto, bsh_status FROM bsh "
        sSql &= vbLf & "WHERE bsh_itauto = " & itAuto & " "
        sSql &= vbLf & "  AND bsh_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND bsh_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= vbLf & "  AND bsh_ymd = '" & SqlText(Ymd) & "' "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            Status = "0"
            bshAutoSeek = 0
        Else
            Status = Trim(dT.Rows(0).Item("bsh_status") & "")
            bshAutoSeek = dT.Rows(0).Item("bsh_auto")
        End If

        dT = Nothing

    End Function
    ''' <summary>
    ''' Returns the ch_yuhyung of the newest ich period that started on or before Ymd. ch_jabo &lt;
    ''' '1' is a text comparison, so blank and '0' rows qualify while '1' and higher are skipped. It
    ''' returns "" when nothing matches.
    ''' </summary>
    Public Function YuhyungSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As String

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT ch_yuhyung"
        sSql &= vbLf & "FROM ich "
        sSql &= vbLf & "WHERE ch_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND ch_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= vbLf & "  AND ch_startymd <= '" & SqlText(Ymd) & "' "
        sSql &= vbLf & "  AND ch_jabo < '1' "
        sSql &= vbLf & "ORDER BY ch_startymd DESC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            YuhyungSeek = ""
        Else
            YuhyungSeek = Trim(dT.Rows(0).Item("ch_yuhyung") & "")
        End If

        dT = Nothing

    End Function

    ''' <summary>
    ''' Copies an it row into a new itRecord. The row must carry the alias itjumin (see
    ''' itReadFromChart), which DecryptValue turns into Jumin using it_enctype. The sign fields stay
    ''' blank, Age is the first three characters of AgeCalculate at the admission date passed
    ''' through Val, and the fields after GuardianTel2 keep their Initialize values. it_auto and
    ''' it_sangkumak are assigned directly, so a NULL in either throws.
    ''' </summary>
    Public Function itReadFromRs(ByVal dR As DataRow) As itRecord

        itReadFromRs.Initialize() 'iT(세부내역) 레코드 초기화
        With itReadFromRs

            .Auto = dR("it_auto")
            .Chart = Trim(dR("it_chart") & "")
            .AdmissionDate = Trim(dR("it_ibymd") & "")
            .IbTime = Trim(dR("it_ibtime") & "")
            .Saup = Trim(dR("it_saup") & "")
            .Fymd = Trim(dR("it_fymd") & "")
            .Jinchal = Trim(dR("it_jinchal") & "")
            .Chojae = Trim(dR("it_chojae") & "")
            .Gubun = Trim(dR("it_gubun") & "")
            .Suname = Trim(dR("it_suname") & "")
            .Jumin = DecryptValue(Trim(dR("itjumin") & ""), Trim(dR("it_enctype") & ""))
            .Teymd = Trim(dR("it_teymd") & "")
            .TeTime = Trim(dR("it_tetime") & "")
            .bsCode = Trim(dR("it_bscode") & "")
            .Chamoney = Trim(dR("it_chamoney") & "")
            .Sikdae = Trim(dR("it_sikdae") & "")
            .doLoad = Trim(dR("it_doload") & "")
            .ibLoad = Trim(dR("it_ibload") & "")
            .Chamgo = Trim(dR("it_chamgo") & "")
            .Gongsang = Trim(dR("it_gongsang") & "")
            .Gongje = Trim(dR("it_gongje") & "")
            .drgCode = Trim(dR("it_drgcode") & "")
            .teDaegi = Trim(dR("it_tedaegi") & "")
            .Username = Trim(dR("it_username") & "")
            .Etc1 = Trim(dR("it_etc1") & "")
            .Etc2 = Trim(dR("it_etc2") & "")
            .Etc3 = Trim(dR("it_etc3") & "")
            .Etc4 = Trim(dR("it_etc4") & "")
            .Etc5 = Trim(dR("it_etc5") & "")
            .Ing = Trim(dR("it_ing") & "")
            .Np = Trim(dR("it_np") & "")
            .Group = Trim(dR("it_group") & "")
            .sangGubun = Trim(dR("it_sanggubun") & "")
            .sangKumak = dR("it_sangkumak")
            .Etc6 = Trim(dR("it_etc6") & "")
            .Etc7 = Trim(dR("it_etc7") & "")
            .Etc8 = Trim(dR("it_etc8") & "")
            .Etc9 = Trim(dR("it_etc9") & "")
            .Etc10 = Trim(dR("it_etc10") & "")
            .Dc = Trim(dR("it_dc") & "")
            .inDate = Trim(dR("it_indate") & "")
            .upDate = Trim(dR("it_update") & "")
            .dcDate = Trim(dR("it_dcdate") & "")
            .upUser = Trim(dR("it_upuser") & "")
            .dcUser = Trim(dR("it_dcuser") & "")
            .inSign = ""
            .upSign = ""
            .dcSign = ""
            .inCert = Trim(dR("it_incert") & "")
            .upCert = Trim(dR("it_upcert") & "")
            .dcCert = Trim(dR("it_dccert") & "")
            .Etc11 = Trim(dR("it_etc11") & "")
            .Etc12 = Trim(dR("it_etc12") & "")
            .Etc13 = Trim(dR("it_etc13") & "")
            .Etc14 = Trim(dR("it_etc14") & "")
            .Etc15 = Trim(dR("it_etc15") & "")
            .encType = Trim(dR("it_enctype") & "")
            .birthDay = Trim(dR("it_birthday") & "")
            .Sex = Trim(dR("it_sex") & "")
            .Age = Val(Left(AgeCalculate(.AdmissionDate, .birthDay), 3))
            .highRisk = Trim(dR("it_highrisk") & "")
            .Etc16 = Trim(dR("it_etc16") & "")
            .Etc17 = Trim(dR("it_etc17") & "")
            .Etc18 = Trim(dR("it_etc18") & "")
            .Etc19 = Trim(dR("it_etc19") & "")
            .Etc20 = Trim(dR("it_etc20") & "")
            .GuardianName = Trim(dR("it_guardianname") & "")
            .GuardianTel = Trim(dR("it_guardiantel") & "")
            .GuardianName2 = Trim(dR("it_guardianname2") & "")
            .GuardianTel2 = Trim(dR("it_guardiantel2") & "")

        End With
    End Function
    ''' <summary>
    ''' Copies a bsh row into a new bshRecord. Etc1 goes through Val, so "007" is stored as "7" and
    ''' a blank as "0". Sign columns are read only when EMRSIGN is above zero. Request and Reply
    ''' keep their leading spaces; only trailing ones are cut. With injukAdd the row must also hold
    ''' it_suname, it_jumin, it_enctype and it_teymd, as the joined queries of bshReadFromChart and
    ''' bshReadFromAuto supply.
    ''' </summary>
    Public Function bshReadFromRs(ByVal dR As DataRow, Optional ByVal injukAdd As Boolean = False) As bshRecord

        bshReadFromRs.Initialize() 'bsh(변경내역) 레코드 초기화
        With bshReadFromRs
            .Auto = dR("bsh_auto")
            .itAuto = dR("bsh_itauto")
            .Chart = Trim(dR("bsh_chart") & "")
            .AdmissionDate = Trim(dR("bsh_ibymd") & "")
            .Ymd = Trim(dR("bsh_ymd") & "")
            .bsCode = Trim(dR("bsh_bscode") & "")
            .Etc1 = Val(Trim(dR("bsh_etc1") & ""))
            .Etc2 = Trim(dR("bsh_etc2") & "")
            .Etc3 = Trim(dR("bsh_etc3") & "")
            .Jinchal = Trim(dR("bsh_jinchal") & "")
            .Time = Trim(dR("bsh_time") & "")
            .Sayu = Trim(dR("bsh_sayu") & "")
            .Dc = Trim(dR("bsh_dc") & "")
            .inDate = Trim(dR("bsh_indate") & "")
            .upDate = Trim(dR("bsh_update") & "")
            .dcDate = Trim(dR("bsh_dcdate") & "")
            .inUser = Trim(dR("bsh_inuser") & "")
            .upUser = Trim(dR("bsh_upuser") & "")
            .dcUser = Trim(dR("bsh_dcuser") & "")
            If EMRSIGN > 0 Then .inSign = Trim(dR("bsh_insign") & "")
            If EMRSIGN > 0 Then .upSign = Trim(dR("bsh_upsign") & "")
            If EMRSIGN > 0 Then .dcSign = Trim(dR("bsh_dcsign") & "")

            .inCert = Trim(dR("bsh_incert") & "")
            .upCert = Trim(dR("bsh_upcert") & "")
            .dcCert = Trim(dR("bsh_dccert") & "")
            .Etc4 = Trim(dR("bsh_etc4") & "")
            .Etc5 = Trim(dR("bsh_etc5") & "")
            .Gubun = Trim(dR("bsh_gubun") & "")
            .fromJinchal = Trim(dR("bsh_fromjinchal") & "")
            .fromBsCode = Trim(dR("bsh_frombscode") & "")
            .Status = Trim(dR("bsh_status") & "")
            .Request = RTrim(dR("bsh_request") & "")
            .Reply = RTrim(dR("bsh_reply") & "")
            .reqDate = Trim(dR("bsh_reqdate") & "")
            .repDate = Trim(dR("bsh_repdate") & "")
            .reqUser = Trim(dR("bsh_requser") & "")
            .repUser = Trim(dR("bsh_repuser") & "")
            If EMRSIGN > 0 Then .reqSign = Trim(dR("bsh_reqsign") & "")
            If EMRSIGN > 0 Then .repSign = Trim(dR("bsh_repsign") & "")
            .reqCert = Trim(dR("bsh_reqcert") & "")
            .repCert = Trim(dR("bsh_repcert") & "")
            .Etc6 = Trim(dR("bsh_etc6") & "")
            .Etc7 = Trim(dR("bsh_etc7") & "")
            .Etc8 = Trim(dR("bsh_etc8") & "")
            .Etc9 = Trim(dR("bsh_etc9") & "")
            .Etc10 = Trim(dR("bsh_etc10") & "")
            If injukAdd = True Then
                .Suname = Trim(dR("it_suname") & "")
                .Jumin = DecryptValue(Trim(dR("it_jumin") & ""), Trim(dR("it_enctype") & ""))
                .Sex = sexSeek(.Jumin)
                ' Nai is counted at the change date Ymd, not at admission, from the first three
                ' characters of NaiGaesan.
                .Nai = Val(Mid(NaiGaesan(.Ymd, .Jumin), 1, 3))
                .Teymd = Trim(dR("it_teymd") & "")
            End If
        End With
    End Function

    ''' <summary>
    ''' Loads the stay's newest ich period with ch_etc4 = '3' that started on or before Ymd, and
    ''' requires that period to be still open (ch_endymd blank). tchR is initialized first, so after
    ''' either failure the caller holds an empty record; both failures also show a message. Ymd must
    ''' be an eight-digit date: CInt(20240305) formatted with the pattern gives "2024년 03월 05일".
    ''' </summary>
    Public Function chReadFromSpecify(ByRef tchR As chRecord, ByVal itAuto As Double, ByVal Chart As String, ByVal Ibymd As String, ByVal Yuhyung As String, ByVal Ymd As String) As Boolean

        Dim dT As New DataTable
        Dim sSql As String

        tchR.Initialize()

        sSql = ""
        sSql &= vbLf & "SELECT * FROM ich "
        sSql &= vbLf & "WHERE ch_itauto = " & itAuto & " "
        sSql &= vbLf & "  AND ch_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND ch_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= vbLf & "  AND ch_yuhyung = '" & SqlText(Yuhyung) & "' "
        sSql &= vbLf & "  AND ch_startymd <= '" & SqlText(Ymd) & "' "
        sSql &= vbLf & "  AND ch_jabo < '1' "
        '' 2020.02 경우의수를 먼저 제외 (+건강보험 본인부담금 경감)
        sSql &= vbLf & "  AND ch_etc4 = '3' "
        sSql &= vbLf & "ORDER BY ch_startymd DESC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count = 0 Then
            dT = Nothing
            MsgBox("해당일자(" & Format(CInt(Ymd), "0000년 00월 00일") & ")에 특정기간으로 등록된 기간이 없습니다.!!", MsgBoxStyle.Information, "한 빛 시 스 템 (주)")
            chReadFromSpecify = False
            Exit Function
        End If
        If Trim(dT.Rows(0).Item("ch_endymd") & "") <> "" Then
            dT = Nothing
            MsgBox("해당일자(" & Format(CInt(Ymd), "0000년 00월 00일") & ")에 특정기간으로 등록된 기간은 이미 마감되었습니다.!!", MsgBoxStyle.Information, "한 빛 시 스 템 (주)")
            chReadFromSpecify = False
            Exit Function
        End If

        Dim dR As DataRow = dT.Rows(0)
        tchR = chReadFromRs(dR)

        dT = Nothing

        chReadFromSpecify = True

    End Function

    ''' <summary>
    ''' Copies an ich row into a new chRecord. Etc1 goes through Val, Etc3 is cut to its first two
    ''' characters, and the sign fields stay blank. ch_auto, ch_itauto, ch_toyakilsu and ch_bonkumak
    ''' are assigned directly, so a NULL in any of them throws.
    ''' </summary>
    Public Function chReadFromRs(ByVal dR As DataRow) As chRecord

        chReadFromRs.Initialize() '레코드 초기화
        With chReadFromRs
            .Auto = dR("ch_auto")
            .itAuto = dR("ch_itauto")
            .Chart = Trim(dR("ch_chart") & "")
            .AdmissionDate = Trim(dR("ch_ibymd") & "")
            .Saup = Trim(dR("ch_saup") & "")
            .Yuhyung = Trim(dR("ch_yuhyung") & "")
            .Startymd = Trim(dR("ch_startymd") & "")
            .Endymd = Trim(dR("ch_endymd") & "")
            .Jabo = Trim(dR("ch_jabo") & "")
            .Kwamok = Trim(dR("ch_kwamok") & "")
            .Gubun = Trim(dR("ch_gubun") & "")
            .ToyakIlsu = dR("ch_toyakilsu")
            .TeTime = Trim(dR("ch_tetime") & "")
            .simChk = Trim(dR("ch_simchk") & "")
            .Etc1 = Val(Trim(dR("ch_etc1") & ""))
            .Etc2 = Trim(dR("ch_etc2") & "")
            .Sang = Trim(dR("ch_sang") & "")
            .bonKumak = dR("ch_bonkumak")
            .Etc3 = Left(Trim(dR("ch_etc3") & ""), 2)
            .Etc4 = Trim(dR("ch_etc4") & "")
            .Etc5 = Trim(dR("ch_etc5") & "")
            .Etc6 = Trim(dR("ch_etc6") & "")
            .Etc7 = Trim(dR("ch_etc7") & "")
            .Etc8 = Trim(dR("ch_etc8") & "")
            .Etc9 = Trim(dR("ch_etc9") & "")
            .Etc10 = Trim(dR("ch_etc10") & "")
            .Dc = Trim(dR("ch_dc") & "")
            .inDate = Trim(dR("ch_indate") & "")
            .upDate = Trim(dR("ch_update") & "")
            .dcDate = Trim(dR("ch_dcdate") & "")
            .inUser = Trim(dR("ch_inuser") & "")
            .upUser = Trim(dR("ch_upuser") & "")
            .dcUser = Trim(dR("ch_dcuser") & "")
            .inSign = ""
            .upSign = ""
            .dcSign = ""
            .inCert = Trim(dR("ch_incert") & "")
            .upCert = Trim(dR("ch_upcert") & "")
            .dcCert = Trim(dR("ch_dccert") & "")
            .Etc11 = Trim(dR("ch_etc11") & "")
            .Etc12 = Trim(dR("ch_etc12") & "")
            .Etc13 = Trim(dR("ch_etc13") & "")
            .Etc14 = Trim(dR("ch_etc14") & "")
            .Etc15 = Trim(dR("ch_etc15") & "")

        End With
    End Function

    ''' <summary>
    ''' Reads one ich row by id. Unlike chReadFromChart it does not initialize tchR, so when it
    ''' returns False the caller's record is unchanged.
    ''' </summary>
    Public Function chReadFromAuto(ByRef tchR As chRecord, ByVal chAuto As Double) As Boolean

        Dim dT As DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT * FROM ich "
        sSql &= vbLf & "WHERE ch_auto = " & chAuto & " "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            dT.Dispose()
            dT = Nothing
            chReadFromAuto = False
            Exit Function
        End If

        Dim dR As DataRow = dT.Rows(0)
        tchR = chReadFromRs(dR)

        dT.Dispose()
        dT = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Works like chReadFromSpecify without the itAuto and ch_etc4 filters and without messages. It
    ''' returns the newest matching period even when that period has already ended.
    ''' </summary>
    Public Function chReadFromChart(ByRef tchR As chRecord, ByVal Chart As String, ByVal Ibymd As String, ByVal Yuhyung As String, ByVal Ymd As String) As Boolean

        Dim dT As DataTable
        Dim sSql As String

        tchR.Initialize()

        sSql = " SELECT * FROM ich "
        sSql &= " WHERE ch_chart = '" & SqlText(Chart) & "' "
        sSql &= " AND ch_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= " AND ch_yuhyung = '" & SqlText(Yuhyung) & "' "
        sSql &= " AND ch_startymd <= '" & SqlText(Ymd) & "' "
        sSql &= " AND ch_jabo < '1' "
        sSql &= " ORDER BY ch_startymd DESC "
        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count < 1 Then
            dT.Dispose()
            dT = Nothing
            chReadFromChart = False
            Exit Function
        End If
        tchR = chReadFromRs(dT.Rows(0))

        dT.Dispose()
        dT = Nothing
        chReadFromChart = True

    End Function
    ''' <summary>
    ''' Returns LAST_INSERT_ID() of myCon and is meant to follow chTableInsert on the same
    ''' connection. The WHERE clause only decides whether a row comes back. If the stay has no ich
    ''' row the result is 0; otherwise it is the connection's last inserted id, whichever table that
    ''' insert went to.
    ''' </summary>
    Public Function ichAutoSeek(ByVal itAuto As Double, ByVal Chart As String, ByVal Ibymd As String) As Double

        Dim oDS As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT LAST_INSERT_ID() AS chauto"
        sSql &= vbLf & "FROM ich "
        sSql &= vbLf & "WHERE ch_itauto = " & itAuto & " "
        sSql &= vbLf & "  AND ch_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & "  AND ch_ibymd = '" & SqlText(Ibymd) & "' "

        oDS = My_SELECT(myCon, sSql, WSREC.DBDir)
        If oDS.Rows.Count = 0 Then
            ichAutoSeek = 0
        Else
            ichAutoSeek = oDS.Rows(0).Item("chauto")
        End If
        oDS = Nothing

    End Function

    ''' <summary>
    ''' Decodes the bytes into strValue with code page 949 and always returns 0. GetEncoding throws
    ''' when the runtime does not provide that code page.
    ''' </summary>
    Public Function Byte2Str(ByVal bytArray() As Byte, ByRef strValue As String) As Int16

        Byte2Str = 0

        strValue = System.Text.Encoding.GetEncoding(949).GetString(bytArray)

    End Function
    ''' <summary>
    ''' Loads the stay's bsh row on Ymd joined to its it row, with the decrypted jumin under
    ''' it_jumin, and fills tbshR with injukAdd set to True. With no match it returns False and
    ''' leaves tbshR unchanged.
    ''' </summary>
    Public Function bshReadFromChart(ByRef tbshR As bshRecord, ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String, Optional ByVal fromJinchal As String = "") As Boolean


        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT b.*, it_suname, " & Decryptsql("it_jumin", "it_jumin") & ", it_teymd, it_enctype"
        sSql &= vbLf & "FROM bsh b, it i "
        sSql &= vbLf & " WHERE bsh_itauto = it_auto "
        sSql &= vbLf & " AND bsh_chart = '" & SqlText(Chart) & "' "
        sSql &= vbLf & " AND bsh_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= vbLf & " AND bsh_ymd = '" & SqlText(Ymd) & "' "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            dT = Nothing
            bshReadFromChart = False
            Exit Function
        End If

        Dim dR As DataRow = dT.Rows(0)
        tbshR = bshReadFromRs(dR, True)

        dT = Nothing

        Return True

    End Function

    ''' <summary>
    ''' Loads a bsh row by id the same way. Both readers use an inner join, so a bsh row whose
    ''' itauto has no it row is reported as not found.
    ''' </summary>
    Public Function bshReadFromAuto(ByRef tbshR As bshRecord, ByVal bshAuto As Double) As Boolean

        Dim dT As New DataTable
        Dim sSql As String

        sSql = ""
        sSql &= vbLf & "SELECT b.*, it_suname, " & Decryptsql("it_jumin", "it_jumin") & ", it_teymd, it_enctype"
        sSql &= vbLf & "FROM bsh b, it i "
        sSql &= vbLf & "WHERE bsh_itauto = it_auto "
        sSql &= vbLf & "  AND bsh_auto = " & bshAuto & " "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            dT = Nothing
            bshReadFromAuto = False
            Exit Function
        End If

        Dim dR As DataRow = dT.Rows(0)
        tbshR = bshReadFromRs(dR, True)

        dT = Nothing

        Return True

    End Function

    ''' <summary>
    ''' 옮겨놓은 경과기록 인계 of a transfer note: the office changes from bshR.fromJinchal to
    ''' bshR.Jinchal, the bed stays.
    ''' </summary>
    Public Sub dataExchange(ByVal bshR As bshRecord, ByVal Symd As String, ByVal Eymd As String, ByVal PRN As Boolean)
        ' bsCode is passed as both the old and the new bed, so the bed step of the full overload
        ' never runs from here.
        dataExchange(bshR.Chart, bshR.AdmissionDate, Symd, Eymd, bshR.fromJinchal, bshR.Jinchal, bshR.bsCode, bshR.bsCode, PRN)
    End Sub

    ''' <summary>
    ''' 옮겨놓은 경과기록 인계: the stay's records dated Symd..Eymd move to the new office and bed.
    ''' Office: the order rows of the monthly jrYYYYMM tables in the old office's order database
    ''' (jr_jinchal, jr_kwamok) and the rows of the chart's d-table (dd_jinchal). Bed: the leaves
    ''' starting in the period (sol_bscode). With PRN the stay's orders still open on Symd end on
    ''' Symd, as prnEnd ends them at a ward discharge.
    ''' </summary>
    Public Sub dataExchange(ByVal Chart As String, ByVal Ibymd As String, ByVal Symd As String, ByVal Eymd As String, ByVal fromJinchal As String, ByVal toJinchal As String, ByVal fromBsCode As String, ByVal toBsCode As String, ByVal PRN As Boolean)

        ' The old office's kwamok on Symd picks where its order tables live. Below '80' (a text
        ' comparison) they are in the JinryoDir database, otherwise in MisDir, each followed by
        ' the office's saup from DoctorSaupSeek3. The same kwamok also picks between the d-table
        ' and the hd-table.
        Dim kwamok As String = doctorKwamokSeek(fromJinchal, Symd)
        Dim jrDir As String = If(kwamok < "80", WSREC.JinryoDir, WSREC.MisDir) & DoctorSaupSeek3(fromJinchal, Symd)
        Dim ddTable As String = DDTABLESeek(Chart, kwamok >= "80")
        ' Symd must be yyyymmdd: 20240130 becomes "2024-01-30" and then a Date, whose month drives
        ' the table loop below.
        Dim month As Date = CDate(Format(Val(Symd), "0000-00-00"))

        ' One command is reused for every statement: the parameters are bound once and only
        ' CommandText changes. Values go in as parameters, but database and table names are
        ' spliced into the text inside backquotes.
        Using cmd As New MySqlCommand("", myCon)
            cmd.Parameters.AddWithValue("@chart", Chart)
            cmd.Parameters.AddWithValue("@ibymd", Ibymd)
            cmd.Parameters.AddWithValue("@symd", Symd)
            cmd.Parameters.AddWithValue("@eymd", Eymd)
            cmd.Parameters.AddWithValue("@from", Trim(fromJinchal))
            cmd.Parameters.AddWithValue("@to", Trim(toJinchal))
            ' @kwamok is the new office's kwamok on Symd, written into jr_kwamok together with the
            ' new office code.
            cmd.Parameters.AddWithValue("@kwamok", doctorKwamokSeek(toJinchal, Symd))
            cmd.Parameters.AddWithValue("@frombs", Trim(fromBsCode))
            cmd.Parameters.AddWithValue("@tobs", Trim(toBsCode))
            cmd.Parameters.AddWithValue("@user", USERNAME)

            ' Office rows move only when the office actually changes and a new office is given.
            If Trim(fromJinchal) <> Trim(toJinchal) And Trim(toJinchal) <> "" Then
                ' Steps month by month until yyyyMM passes Eymd's. Symd 20240130 with Eymd
                ' 20240302 visits jr202401, jr202402 and jr202403. AddMonths keeps the day where
                ' it can (Jan 30, then Feb 29, then Mar 29), which never alters the month
                ' sequence. Months without a table are skipped.
                Do While Format(month, "yyyyMM") <= Left(Eymd, 6)
                    If TableExist(myCon, "", jrDir, "jr" & Format(month, "yyyyMM"), False) Then
                        cmd.CommandText = "UPDATE `" & jrDir & "`.`jr" & Format(month, "yyyyMM") & "` SET jr_jinchal = @to, jr_kwamok = @kwamok " &
                            "WHERE jr_chart = @chart AND jr_ymd >= @symd AND jr_ymd <= @eymd AND jr_jinchal = @from"
                        cmd.ExecuteNonQuery()
                    End If
                    month = month.AddMonths(1)
                Loop
                ' The d-table is chosen from the chart and the old office's branch. Only its rows
                ' still on the old office within Symd..Eymd change.
                If TableExist(myCon, "", WSREC.DBDir, ddTable, False) Then
                    cmd.CommandText = "UPDATE `" & WSREC.DBDir & "`.`" & ddTable & "` SET dd_jinchal = @to " &
                        "WHERE dd_chart = @chart AND dd_ymd >= @symd AND dd_ymd <= @eymd AND dd_jinchal = @from"
                    cmd.ExecuteNonQuery()
                End If
            End If

            ' Leaves are matched by start date only, so a leave that starts before Symd keeps the
            ' old bed even if it runs into the period.
            If Trim(fromBsCode) <> Trim(toBsCode) And Trim(toBsCode) <> "" Then
                cmd.CommandText = "UPDATE `" & WSREC.DBDir & "`.stayoverlist SET sol_bscode = @tobs " &
                    "WHERE sol_chart = @chart AND sol_ibymd = @ibymd AND sol_symd >= @symd AND sol_symd <= @eymd AND sol_bscode = @frombs"
                cmd.ExecuteNonQuery()
            End If

            ' This step runs whether or not the office or bed changed. It stamps or_update with
            ' the server time and or_upuser with USERNAME.
            If PRN Then
                cmd.CommandText = "UPDATE `" & WSREC.DBDir & "`.odr SET or_eymd = @symd, or_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), or_upuser = @user " &
                    "WHERE or_chart = @chart AND or_ibymd = @ibymd AND or_ymd <= @symd AND or_eymd >= @symd"
                cmd.ExecuteNonQuery()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Captures a signature image through pelnodexEMRAuth, adds a row to the yearly emrsign table
    ''' named from the first four characters of Ymd, and stores the image in es_sign. The result is
    ''' what the capture call returns.
    ''' </summary>
    Public Function EMRSignRequest(ByVal Program As String, ByVal Ymd As String, ByVal tUsrR As pelnodexVarSetup.clsVarSetup.userRecord) As Boolean

        Dim sSql As String
        Dim Auto As Double
        Dim tabName As String = ""
        Dim imgFile As String = ""

        ' The capture writes to a fixed file under APPPATH\tmp. Any leftover file is deleted
        ' first, so the file's presence afterwards shows that this capture produced an image.
        imgFile = APPPATH & "\tmp\emrsign.jpg"
        If Dir(imgFile) <> "" Then
            Kill(imgFile)
        End If

        EMRSignRequest = DllReflection("pelnodexEMRAuth.dll", "clsEMRAuth").EMRSignRequest(imgFile, APPPATH)

        ' tabName is still "" here, so this block always runs: the table name is emrsign followed
        ' by the first four characters of Ymd, such as emrsign2024, and TableExist is called with
        ' the base name and that yearly name.
        If Trim(tabName) = "" Then
            tabName = "emrsign" & Mid(Ymd, 1, 4)
            TableExist(myCon, "emrsign", tabName, True, False)
        End If

        ' EMRSignAuto is reset before the file check, so a capture that produced no image leaves
        ' it at "0" even when the DLL call returned True.
        EMRSignAuto = "0"

        If Dir(imgFile) = "" Then Exit Function

        ''' 사인테이블 시작
        sSql = ""
        ' es_sign is written as NULL. The image is added afterwards by EMRSignUpdate, which
        ' receives the select for this row.
        sSql &= vbLf & "REPLACE INTO " & tabName & " "
        sSql &= vbLf & " ( es_auto, es_date, es_program, es_user, es_computer, es_usernmae, es_sign, es_cert, es_etc1, es_etc2, es_etc3, es_etc4, es_etc5 ) "
        sSql &= vbLf & " VALUES ( "
        sSql &= vbLf & " NULL, DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & SqlText(Program) & "', '" & SqlText(tUsrR.ID) & "', '" & SqlText(COMNAME) & "', '" & SqlText(tUsrR.Name) & "', NULL, '', '', '', '', '', '' ) "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)

        ' This must follow the REPLACE directly, on the same connection, because esAutoSeek reads
        ' LAST_INSERT_ID.
        Auto = esAutoSeek(tabName)

        '' EMRAUTO 셋팅
        EMRSignAuto = Left(Ymd, 6) & Format(Auto, "0000000000")

        sSql = ""
        sSql &= vbLf & "SELECT * FROM " & tabName & " "
        sSql &= vbLf & "WHERE es_auto = " & Auto & " "

        DllReflection("pelnodexEMRAuth.dll", "clsEMRAuth").EMRSignUpdate(myCon, sSql, "es_sign", imgFile)

    End Function

    ''' <summary>
    ''' Shows a BLOB column in imgObj.Image. DBNull returns False at once. Otherwise the bytes are
    ''' decoded by Image.FromStream, and any failure there, such as data that is not an image or an
    ''' sField that is not a byte array, goes to the handler, which also returns False.
    ''' Image.FromStream needs its stream to stay open for the image's lifetime, so the stream is
    ''' only released, not disposed.
    ''' </summary>
    Public Function BLOBRead(ByVal imgObj As Object, ByVal sField As Object, ByVal imageFile As String) As Boolean

        Dim stream As New IO.MemoryStream

        If IsDBNull(sField) Then Return False

        On Error GoTo ErrHandler
        Dim by As Byte() = sField
        stream = New IO.MemoryStream(by)
        imgObj.Image = System.Drawing.Image.FromStream(stream)   '' Image Show
        stream = Nothing
        BLOBRead = True
        On Error GoTo 0
        Exit Function

ErrHandler:
        stream = Nothing
        BLOBRead = False
        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Copies a stayoverlist row into a new stayOverListRecord. With onList True the five signature
    ''' columns are not read, so the row need not include them. Otherwise each image is loaded
    ''' through ImgLoad only when its column is not DBNull. The in/up/dc sign fields are never read.
    ''' </summary>
    Public Function solReadFromRs(ByVal dR As DataRow, Optional ByVal onList As Boolean = False) As stayOverListRecord

        solReadFromRs.Initialize() '레코드 초기화
        With solReadFromRs

            .Auto = dR("sol_auto")
            .itAuto = dR("sol_itauto")
            .Index = Trim(dR("sol_index") & "")
            .Check = Trim(dR("sol_check") & "")
            .Saup = Trim(dR("sol_saup") & "")
            .Chart = Trim(dR("sol_chart") & "")
            .AdmissionDate = Trim(dR("sol_ibymd") & "")
            .Symd = Trim(dR("sol_symd") & "")
            .sTime = Trim(dR("sol_stime") & "")
            .Eymd = Trim(dR("sol_eymd") & "")
            .eTime = Trim(dR("sol_etime") & "")
            .Rymd = Trim(dR("sol_rymd") & "")
            .rTime = Trim(dR("sol_rtime") & "")
            .Suname = Trim(dR("sol_suname") & "")
            .Sex = Trim(dR("sol_sex") & "")
            .Age = Trim(dR("sol_age") & "")
            .bsCode = Trim(dR("sol_bscode") & "")
            .guardianName = Trim(dR("sol_guardianname") & "")
            .Relation = Trim(dR("sol_relation") & "")
            .Tel = Trim(dR("sol_tel") & "")
            .hpTel = Trim(dR("sol_hptel") & "")
            .Reason = Trim(dR("sol_reason") & "")
            ''' 2023.04 빌트인 소스 수정 반영
            .Doctor = Trim(dR("sol_doctor") & "")
            ' A two-digit numeric value is taken as a doctor code and replaced by that doctor's
            ' name valid on Symd. "07" becomes the name, while "7", "107" or a stored name stay as
            ' they are.
            If IsNumeric(.Doctor) = True AndAlso .Doctor.Length = 2 Then
                .Doctor = doctorNameSeek(.Doctor, .Symd)
            End If
            .Nurse = Trim(dR("sol_nurse") & "")
            .Damdang = Trim(dR("sol_damdang") & "")
            .DC = Trim(dR("sol_dc") & "")
            .inDate = Trim(dR("sol_indate") & "")
            .upDate = Trim(dR("sol_update") & "")
            .dcDate = Trim(dR("sol_dcdate") & "")
            .inUser = Trim(dR("sol_inuser") & "")
            .upUser = Trim(dR("sol_upuser") & "")
            .dcUser = Trim(dR("sol_dcuser") & "")
            .inCert = Trim(dR("sol_incert") & "")
            .upCert = Trim(dR("sol_upcert") & "")
            .dcCert = Trim(dR("sol_dccert") & "")
            .Etc1 = Trim(dR("sol_etc1") & "")
            .Etc2 = Trim(dR("sol_etc2") & "")
            .Etc3 = Trim(dR("sol_etc3") & "")
            .Etc4 = Trim(dR("sol_etc4") & "")
            .Etc5 = Trim(dR("sol_etc5") & "")

            If onList = False Then
                If Not IsDBNull(dR("sol_patsign")) Then
                    .patSign = ImgLoad(dR("sol_patsign"))
                End If
                If Not IsDBNull(dR("sol_guardsign")) Then
                    .guardSign = ImgLoad(dR("sol_guardsign"))
                End If
                If Not IsDBNull(dR("sol_doctorsign")) Then
                    .doctorSign = ImgLoad(dR("sol_doctorsign"))
                End If
                If Not IsDBNull(dR("sol_nursesign")) Then
                    .nurseSign = ImgLoad(dR("sol_nursesign"))
                End If
                If Not IsDBNull(dR("sol_damdangsign")) Then
                    .damdangSign = ImgLoad(dR("sol_damdangsign"))
                End If
            End If

        End With

    End Function

    ''' <summary>
    ''' "1" gets the first label; every other value, blank included, gets the second.
    ''' </summary>
    Public Function stayIndexNameSeek(ByVal nIndex As String) As String

        stayIndexNameSeek = ""
        Select Case Trim(nIndex)
            Case "1" : stayIndexNameSeek = "외박"
            Case Else : stayIndexNameSeek = "외출"
        End Select

    End Function

    ''' <summary>
    ''' "1" and "2" have labels; anything else, blank included, shows "...".
    ''' </summary>
    Public Function stayCheckNameSeek(ByVal nCheck As String) As String

        stayCheckNameSeek = ""
        Select Case Trim(nCheck)
            Case "1" : stayCheckNameSeek = "귀원"
            Case "2" : stayCheckNameSeek = "퇴원"
            Case Else : stayCheckNameSeek = "..."
        End Select

    End Function

    ''' <summary>
    ''' Returns the id of a leave row starting on Ymd whose sol_dc is not '1', or 0. If several
    ''' match, the newest (highest id) wins.
    ''' </summary>
    Public Function solAutoSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As Double

        Dim dT As New DataTable
        Dim sSql As String

        sSql = " SELECT sol_auto FROM stayoverlist "
        sSql &= " WHERE sol_chart = '" & SqlText(Chart) & "' "
        sSql &= " AND sol_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= " AND sol_symd = '" & SqlText(Ymd) & "' "
        sSql &= " AND sol_dc <> '1' "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            solAutoSeek = 0
        Else
            ' DataTable.Compute returns an Object, converted to Double here. The query sets no
            ' order, so the maximum is taken explicitly rather than from the first row.
            solAutoSeek = dT.Compute("MAX(sol_auto)", "")
        End If

        dT = Nothing

    End Function

    ''' <summary>
    ''' Returns the office in effect on Ymd: the jinchal of the newest bsh change on or before Ymd.
    ''' It returns "" before the stay's first change.
    ''' </summary>
    Public Function ibwonJinchalSeek(ByVal Chart As String, ByVal Ibymd As String, ByVal Ymd As String) As String

        Dim dT As New DataTable
        Dim sSql As String

        sSql = " SELECT bsh_jinchal FROM bsh "
        sSql &= " WHERE bsh_chart = '" & SqlText(Chart) & "' "
        sSql &= " AND bsh_ibymd = '" & SqlText(Ibymd) & "' "
        sSql &= " AND bsh_ymd <= '" & SqlText(Ymd) & "' "
        sSql &= " ORDER BY bsh_ymd DESC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            ibwonJinchalSeek = ""
        Else
            ibwonJinchalSeek = Trim(dT.Rows(0).Item("bsh_jinchal") & "")
        End If

        dT = Nothing

    End Function
    ''' <summary>
    ''' Returns office Jinchal's kwamok on Ymd, using the same in-office test as MCombox_Jinchal but
    ''' at Ymd instead of today. The row with the newest doctor_ymd wins, and "" means the office
    ''' was not active that day.
    ''' </summary>
    Public Function jinchalKwamokSeek(ByVal Jinchal As String, ByVal Ymd As String) As String

        Dim dT As New DataTable
        Dim sSql As String

        sSql = " SELECT doctor_kwamok FROM doctor "
        sSql &= " WHERE doctor_code = '" & SqlText(Jinchal) & "' "
        sSql &= " AND (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(Ymd) & "' ) "
        sSql &= " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(Ymd) & "' AND doctor_jungji >= '" & SqlText(Ymd) & "' )) "
        sSql &= " ORDER BY doctor_ymd DESC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)
        If dT.Rows.Count = 0 Then
            jinchalKwamokSeek = ""
        Else
            jinchalKwamokSeek = Trim(dT.Rows(0).Item("doctor_kwamok") & "")
        End If

        dT = Nothing

    End Function

    ''' <summary>
    ''' Deletes the chart's jsd rows with gubun '2', narrowed by Yuhyung and Jinchal when they are
    ''' given. In VB, &lt;&gt; between a String and Nothing treats Nothing as "", so an empty string
    ''' also drops that filter. The same WHERE text is passed to clsJsdLog.Save before the DELETE
    ''' runs.
    ''' </summary>
    Friend Sub JsdDelete(ByVal Chart As String, ByVal Ymd As String, ByVal UserId As String, Optional ByVal Yuhyung As String = Nothing, Optional ByVal Jinchal As String = Nothing)
        Dim sSql As String
        Dim sTemp As String
        Dim clsJsdLog As New clsJsdLog '' 2020.02 jsd 로그 추가


        sTemp = " WHERE jsd_chart = '" & SqlText(Chart) & "' "
        sTemp &= " AND jsd_gubun = '2' "

        If Yuhyung <> Nothing Then
            sTemp &= " AND jsd_yuhyung = '" & SqlText(Yuhyung) & "' "
        End If
        If Jinchal <> Nothing Then
            sTemp &= " AND jsd_jinchal = '" & SqlText(Jinchal) & "' "
        End If

        clsJsdLog.Save("D", UserId, "fentaDex", sTemp)
        sSql = " DELETE FROM jsd "
        sSql &= sTemp

        My_EXECUTE(myCon, sSql, "")
    End Sub
    ''' <summary>
    ''' Moves the chart's gubun '2' rows one stage forward: Chk "12" takes the rows at "11", and
    ''' "13" takes the rows at "12". For any other Chk, nowChk stays Nothing, SqlText turns it into
    ''' "", and only rows with a blank jsd_chk are moved. The log call runs after the update, with a
    ''' WHERE on the new stage.
    ''' </summary>
    Friend Sub JsdUpdate(ByVal Chart As String, ByVal Chk As String, ByVal UserId As String)
        Dim sSql As String
        Dim sTemp As String
        Dim nowChk As String = Nothing
        Dim cjsdLog As New clsJsdLog '' 2020.02 jsd 로그 추가

        Select Case Chk
            Case "12" : nowChk = "11"

            Case "13" : nowChk = "12"

        End Select

        sSql = "UPDATE jsd SET "
        sSql &= " jsd_chk = '" & SqlText(Chk) & "'"
        sSql &= " WHERE jsd_chart = '" & SqlText(Chart) & "'"
        sSql &= " AND jsd_gubun = '2'"
        sSql &= " AND jsd_chk = '" & SqlText(nowChk) & "'"
        My_EXECUTE(myCon, sSql, WSREC.DBDir)

        sTemp = " WHERE jsd_chart = '" & SqlText(Chart) & "'"
        sTemp &= " AND jsd_gubun = '2'"
        sTemp &= " AND jsd_chk = '" & SqlText(Chk) & "'"

        cjsdLog.Save("U", UserId, "fentaDex", sTemp)
    End Sub

    ''' <summary>
    ''' Moves the rows back: the chart's rows at stage Chk are set to "12" when the ward setting
    ''' 병동부터퇴원진행 is on, and to "11" otherwise. The logged WHERE names the stage the rows were moved
    ''' to, as JsdUpdate's log does after its change.
    ''' </summary>
    Friend Sub JsdModify(ByVal Chart As String, ByVal Chk As String, ByVal UserId As String)
        Dim sSql As String
        Dim sTemp As String
        Dim nowChk As String = ""
        Dim cjsdLog As New clsJsdLog '' 2020.02 jsd 에 로그 추가

        If BaseListR.병동.병동부터퇴원진행 = True Then   ''2020.05 퇴원시 중앙처방 프로세스 통합
            nowChk = "12"
        Else
            nowChk = "11"
        End If

        sSql = String.Format(" UPDATE jsd SET 
             jsd_chk = '{0}' 
             WHERE jsd_chart = '{1}'
             AND jsd_gubun = '2'
             AND jsd_chk = '{2}' ", nowChk, SqlText(Chart), SqlText(Chk))
        My_EXECUTE(myCon, sSql, WSREC.DBDir)

        sTemp = String.Format(" WHERE jsd_chart = '{0}' 
            AND jsd_gubun = '2' 
            AND jsd_chk = '{1}' ", SqlText(Chart), nowChk) '' 20200207 where jsd_chk = '" & Chk & "'에서 수정
        cjsdLog.Save("U", UserId, "fentaDex", sTemp)
    End Sub

#Region " Decralation Structures"
    ''' <summary>
    ''' Carries the five values MsgToSimsa puts into the discharge message. All are text, and Teymd
    ''' and TeTime must be digits for the formatting there.
    ''' </summary>
    Public Class DataForMsgToSimsa
        Public Property Chart As String
        Public Property Suname As String
        Public Property Teymd As String
        Public Property BsCode As String
        Public Property TeTime As String
    End Class
#End Region

    ''' <summary>
    ''' Builds a two-line discharge message and passes it to MeData.Add with code "21", the
    ''' discharge date and the room's station. TewonBool picks between the registration wording and
    ''' the cancellation wording.
    ''' </summary>
    Public Sub MsgToSimsa(ByVal TewonBool As Boolean, ByVal DataForMsgToSimsa As DataForMsgToSimsa)

        Dim MsgCode As String = "21"
        Dim Chart As String = DataForMsgToSimsa.Chart
        Dim Suname As String = DataForMsgToSimsa.Suname
        Dim BsCode As String = DataForMsgToSimsa.BsCode
        Dim Teymd As String = DataForMsgToSimsa.Teymd
        Dim TeTime As String = DataForMsgToSimsa.TeTime
        ' The station comes from the first three characters of BsCode, looked up as a ward; an
        ' unknown ward gives "".
        Dim Station As String = bsStationSeek(Mid(BsCode, 1, 3))
        Dim MsgCont As String
        Dim DeWon As String


        If TewonBool = True Then
            DeWon = "퇴원등록"
        Else
            DeWon = "퇴원취소"
        End If

        MsgCont = $"{BsCode} 병실의 {Suname}({Chart})님이" & ControlChars.NewLine
        ' Val drops non-digit formatting, then the custom patterns insert the unit words: Teymd
        ' "20240305" gives "2024년 03월 05일", and TeTime "1430" gives "14시30분". Text that does not
        ' start with digits reads as 0.
        MsgCont += $"{Val(Teymd):0000년 00월 00일} {Val(TeTime):00시00분} {DeWon} 되었습니다."

        pelnodexModCommon.MeData.Add(MsgCont, Teymd, MsgCode, Station, Nothing)

    End Sub
#End Region
End Module
