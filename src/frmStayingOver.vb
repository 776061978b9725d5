' Loads one patient's outing or overnight-stay record into this form, either by chart number,
' admission date and stay date through firstSetting or by an auto number through staySetting. Both
' paths fill the shared SelectedStay record, look up its Kwamok with chKwamokSeek, pass it to
' stayDisplay and set the admission-period date pickers. firstSetting always reloads the list,
' while staySetting does so only when asked. When nothing is found on the chart path, or the user
' chooses to start over, InitStayRecord builds a new record from the current user and admission
' data, so CurrentUser must be assigned before firstSetting runs.
Imports pelnodexModCommon
Imports pelnodexModCommon.StringToShortDateStringExtensions
Imports pelnodexModComSpread
Imports pelnodexVarSetup
Imports FarPoint.Win.Spread

Partial Public Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents epanPInfo As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents epanReturn As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents epanStayOver As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents dt_Lymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_Fymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents epanDamdang As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents btn_ChargeSign As DevComponents.DotNetBar.ButtonX
    Public WithEvents pic_ChargeSign As PictureBox
    Friend WithEvents btn_NurseSign_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_NurseSign As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_DoctorSign_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_DoctorSign As DevComponents.DotNetBar.ButtonX
    Public WithEvents pic_NurseSign As PictureBox
    Public WithEvents pic_DoctorSign As PictureBox
    Friend WithEvents txt_Charge As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Nurse As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents com_Doctor As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents spr_StayingOver As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_StayingOver_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTitle3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitle2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitle1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitle4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_Seek As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_SoAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnChargeImgLoad As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnNurseImgLoad As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDoctorImgLoad As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnRReset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCallDocSign As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chk퇴원 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk귀원 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnNsUserSign As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnChargeUserSign As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' 사용자권한및 사용자 기본 정보
    ''' </summary>
    Public CurrentUser As clsVarSetup.userRecord
    ''' <summary>
    ''' 입원이력 기본자료
    ''' </summary>
    Private SelectedStay As stayOverListRecord

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' 외출,외박 조회
    ''' </summary>
    ''' <param name="Chart">차트번호</param>
    ''' <param name="Ibymd">입원년월일</param>
    ''' <param name="Symd">외출,외박일자</param>
    ''' <returns>data 존재 유,무</returns>
    Public Function firstSetting(Chart As String, Ibymd As String, symd As String) As Boolean
        Call modComSpread.SpreadSetCursor(Me)
        epanPInfo.Text = ""
        epanStayOver.Text = ""
        epanReturn.Text = ""
        epanDamdang.Text = ""

        ' The doctor list is built for today's date, not for the stay date being opened.
        Call ComboJinchalSet(Format(Date.Now(), "yyyyMMdd"))
        '해당일자에 외출,외박 기록이 있는지 확인

        SelectedStay = New stayOverListRecord
        ' After this read, an Index of "0" is taken to mean a record already exists for that date.
        Call solReadFromChart(Chart, Ibymd, symd, SelectedStay)

        If SelectedStay.Index = "0" Then
            ' The question shows the loaded record's Symd and lets the user view that record or
            ' start a new one.
            Dim gubun As Integer = modCommon.MyMsg($"{SelectedStay.Symd.ToShortDateString()}에 작성된 외출기록이 있습니다.!!" & vbCrLf _
                    & "작성된 외출기록을 확인하시겠습니까?", "확인", "새로작성", "", 1, "샘 플 시 스 템 (주)")
            ' A reply of 2 swaps in an empty record, so its blank Index sends control into the
            ' new-record branch below.
            If gubun = 2 Then
                SelectedStay = New stayOverListRecord
            End If
        End If

        ' A blank Index arrives here either because nothing was found or because the user chose to
        ' start over. A failed init returns False before anything is displayed.
        If String.IsNullOrWhiteSpace(SelectedStay.Index) Then
            ' symd is passed as both start and end date, so a new record starts and ends on the
            ' requested stay date.
            If InitStayRecord(Chart, Ibymd, symd, symd) = False Then Return False
        End If

        SelectedStay.Kwamok = chKwamokSeek(SelectedStay.Chart, SelectedStay.AdmissionDate, SelectedStay.Symd, SelectedStay.Saup)
        Call stayDisplay(SelectedStay)
        '입원기간 설정
        dt_Fymd.Value = modCommon.getDate(SelectedStay.AdmissionDate, Date.MinValue)
        ' The shown period runs from admission to the requested stay date, with Date.MinValue
        ' given to getDate as the fallback value.
        dt_Lymd.Value = modCommon.getDate(symd, Date.MinValue)

        Call listLoad()

        Return True

    End Function
    ''' <summary>
    ''' 진찰의 콤보 자료 설정
    ''' </summary>
    ''' <param name="Ymd">자료설정일자</param>
    Sub ComboJinchalSet(Ymd As String)

        ' Clearing first keeps repeated calls from adding duplicate entries.
        com_Doctor.Items.Clear()

        ' GROUP BY doctor_code gives one row per doctor code, and an empty result leaves the combo
        ' empty.
        Dim lst As List(Of DoctorModel) = DoctorData.GetList("doctor_code, doctor_name",
            DoctorData.GetWhereSql_InDoctor(Ymd, Nothing) & " GROUP BY doctor_code ORDER BY doctor_code, doctor_ymd DESC")

        If lst.Count <> 0 Then
            For Each mo As DoctorModel In lst
                csCombo.ItemsAdd(com_Doctor, mo.name, mo.code)
            Next
        End If

    End Sub

    ''' <summary>
    ''' 외출,외박 기본자료에 대한 사항 설정
    ''' </summary>
    ''' <param name="Chart">차트번호</param>
    ''' <param name="Ibymd">입원년월일</param>
    ''' <param name="Eymd">종료일자(퇴원,귀원일)</param>
    ''' <returns>data 존재 유,무</returns>
    Private Function InitStayRecord(Chart As String, Ibymd As String, Symd As String, eymd As String) As Boolean
        '기록설정
        With SelectedStay
            ' New records also get Index "0", the same value firstSetting checks to detect a found
            ' record.
            .Index = "0"
            .Chart = Chart
            .AdmissionDate = Ibymd
            .Symd = Symd
            .sTime = Format(Now, "HHmmss")
            .Eymd = eymd
            .eTime = Format(Now, "HHmmss")
            ' The return date is set to the largest yyyyMMdd value instead of being left blank.
            ' All three times come from the moment of creation.
            .Rymd = "99991231"
            .rTime = Format(Now, "HHmmss")

            ' The Bu code decides which single role field gets the user's name: "06" fills Doctor,
            ' "11" fills Nurse, and any other code fills Damdang.
            Select Case CurrentUser.Bu
                Case "06"
                    .Doctor = CurrentUser.Name
                Case "11"
                    .Nurse = CurrentUser.Name
                Case Else
                    .Damdang = CurrentUser.Name
            End Select

        End With

        '입원기록에서 환자과 읽기
        If ibwonRead(SelectedStay) = False Then Return False

        '입원기록에서 수납 읽기
        If injukRead(SelectedStay) = False Then Return False

        Return True

    End Function

    ''' <summary>
    ''' 외출,외박 설정 설정
    ''' </summary>
    ''' <param name="solAuto">자동번호</param>
    Function staySetting(solAuto As Double, Optional callTrue As Boolean = False) As Boolean
        ' The display and the record are both reset before reading, so nothing from a previously
        ' shown stay survives a failed read.
        Call stayClear("")

        SelectedStay.Initialize()

        ' A failed read returns False and leaves the form cleared.
        If solReadFromAuto(solAuto, SelectedStay) = False Then Return False

        SelectedStay.Kwamok = chKwamokSeek(SelectedStay.Chart, SelectedStay.AdmissionDate, SelectedStay.Symd, SelectedStay.Saup)

        Call stayDisplay(SelectedStay)
        '입원기간 설정
        dt_Fymd.Value = CDate(Format(modCommon.myVal(SelectedStay.AdmissionDate), "0000-00-00"))
        dt_Lymd.Value = CDate(Format(modCommon.myVal(SelectedStay.Symd), "0000-00-00"))
        ' The list reload is skipped unless callTrue is passed as True.
        If callTrue = True Then
            Call listLoad()
        End If

        Return True
    End Function

End Class
