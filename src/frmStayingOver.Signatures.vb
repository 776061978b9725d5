Imports System.Data.SqlClient
Imports pelnodexModCommon
Imports pelnodexModels.orders.MedicationOrder
Imports pelnodexModels.orders
Imports pelnodexModels

Partial Public Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm


#Region "< 전자서명 >"

    ''' <summary>
    ''' Fills the doctor box for today's date and the selected doctor. It uses the doctor_sign row
    ''' first. If that row has no image, it uses the user_sign of the doctor's account. If neither
    ''' source has an image, the box stays empty.
    ''' </summary>
    Private Sub btnCallDocSign_Click(sender As Object, e As EventArgs) Handles btnCallDocSign.Click

        ' Eight-digit year-month-day text. Because the width is fixed, comparing it as text in the
        ' user query orders values the same way as comparing dates.
        Dim curDate As String = Format(Date.Now, "yyyyMMdd")
        Dim doctor As String = com_Doctor.SelectedValue

        'doctor_sign에서 해당 날짜 & 의사코드로 조회 후 서명 이미지 추출
        Dim drSign As DoctorModel = DoctorData.GetModel("doctor_sign", DoctorData.GetWhereSql_InDoctor(curDate, doctor))

        ' Nothing clears the box. Any other array is decoded by modCommon.ImgLoad and handed to
        ' pictureBoxImageLoad.
        Dim loadSign = Sub(signBytes As Byte())
                           If signBytes Is Nothing Then
                               If Me.pic_DoctorSign.Image IsNot Nothing Then
                                   ' The old image is disposed before it is dropped, so its GDI
                                   ' handle is released now rather than left for the finalizer.
                                   Me.pic_DoctorSign.Image.Dispose()
                               End If
                               Me.pic_DoctorSign.Image = Nothing
                               Return
                           End If

                           Dim drImg As Drawing.Image = modCommon.ImgLoad(signBytes)

                           pictureBoxImageLoad(Me.pic_DoctorSign, drImg)
                       End Sub

        'loadsign Sub 처리
        loadSign(Nothing)

        ' The box was already cleared above. So a signature from an earlier doctor or an earlier
        ' click never stays on screen when neither lookup finds an image.
        If drSign.sign IsNot Nothing Then
            loadSign(drSign.sign)
        Else
            Dim userSql As String
            ' This is only a fragment that starts with AND. MemberData.GetList is expected to
            ' append it to its own WHERE clause, so the leading AND must stay.
            userSql = String.Format("
            AND user_bu = '06'
            AND user_jinchal = '{0}'
            AND user_jungji > '{1}'",
                Replace(Replace(doctor, "\", "\\"), "'", "''"),
                curDate)

            ' Only accounts with user_bu '06', user_jinchal equal to the selected code, and
            ' user_jungji sorting after today are considered.
            Dim userList As List(Of MemberModel) = MemberData.GetList("user_sign", userSql)
            ' If several accounts match, the first one returned is used. If none match, or the
            ' match has no sign, the box stays cleared.
            If userList.Count > 0 Then
                Dim drSign_ As MemberModel = userList(0)
                If drSign_.sign IsNot Nothing Then
                    loadSign(drSign_.sign)
                End If
            End If
        End If
    End Sub

#End Region

#Region "< 서명사용자 전자서명 >"

    Private Sub btnNsUserSign_Click(sender As Object, e As EventArgs) Handles btnNsUserSign.Click

        ' The box is reset before the new image is assigned. The image comes from the logged-in
        ' user, not from any combo selection.
        pictureBoxReset(pic_NurseSign)
        pic_NurseSign.Image = MemberData.GetUserSignImage(CurrentUser.ID)

    End Sub

    Private Sub btnChargeUserSign_Click(sender As Object, e As EventArgs) Handles btnChargeUserSign.Click

        ' This uses the same CurrentUser.ID as the nurse box, so both boxes show the logged-in
        ' user's signature.
        pictureBoxReset(pic_ChargeSign)
        pic_ChargeSign.Image = MemberData.GetUserSignImage(CurrentUser.ID)
    End Sub
#End Region

#Region "< Structure >"

    ''' <summary>
    ''' Layout of one order record. Being a Structure, it is copied on assignment. Its String fields
    ''' are Nothing until Initialize runs.
    ''' </summary>
    Private Structure jrRecord
        Dim Auto As Double '   자동표준코드
        Dim Saup As String '    사업자번호
        Dim Weibgu As String '  외래와병실
        Dim Chart As String '   차트번호
        Dim Yuhyung As String ' 유형 O-외래처방
        '                                                    V-이전의뢰
        '                                                    1-예방접종
        '                                                    B-병실사용료
        '                                                    2-2차감염
        Dim Jinchal As String ' 진찰과
        Dim Dd As String '      담당의사
        Dim Ymd As String '     발생일시
        Dim Chojae As String '  처방기간 초기구분
        '                                                 "1"-1회(1일간)
        '                                                 "2"-3일간
        '                                                 "7"-7일간
        '                                                 "H"-반입원(2.5일간)
        Dim Yewe As String '    예약일
        Dim Time As String '    예약시간
        Dim Jy As String '      예약진료정보
        Dim Gongje As String '  감염내과  입원내역 기본관리(1회, 48시간 기본관리료)
        Dim Gongsang As String '  관리내역 추가 (1회) 병행수납
        Dim Toyak As Integer '    투약정보
        Dim Chong As Double '   총수량
        Dim Bon As Double '     본인부담금
        Dim Chung As Double '   청구금액
        Dim Bigub As Double '   비급여금액
        Dim Gyobu As Integer '  교부횟수
        ''' <summary>
        ''' Byte holds 0 to 255. Assigning a larger day count raises OverflowException, because VB
        ''' checks integer overflow by default.
        ''' </summary>
        Dim Chongto As Byte '   총투약일수 (반입원등 정액수가시 일수 반영 -1)
        ''' <summary>
        ''' Byte, same 0 to 255 range as Chongto.
        ''' </summary>
        Dim Gigan As Byte '     투약기간
        Dim Cherbang As String '  재처방구분   1-째처방, 9-재처방직원 코드
        Dim ChkTime As String '   일수완료처리여부 - "N"
        Dim Username As String '  사용자ID
        Dim Suname As String '    수납자
        Dim Jumin As String '     주민번호
        Dim Sex As String '       성별
        Dim Age As Integer '      나이
        Dim Gaewol As String '    개월
        Dim SaupKiho As String ' 사업자기호
        Dim Jungno As String '   환자정보입력번호
        Dim Piboname As String ' 의보명
        Dim Jongbl As String '   환자종별
        Dim Kwamok As String '   진료과목
        Dim SisulKiho As String ' 진료기관번호
        Dim sjHuhyu As String '  왕복후유증구분
        Dim sjGubun As String '  수술구분
        Dim Stat As String '     환자의 오더별 상태
        Dim Simsa As String '    진료항목심사여부
        Dim Gongdong As String ' 조제료
        '                      1-조제료 2-조제관리료(원외처방전 발급건수)
        Dim Caltext As String '  비고(정액수가사용여부 등의 사유기재)
        Dim DC As String '   할인퍼센트저장
        Dim Vcode As String '  조제실
        Dim Np As String '     약가산정 사용보험자코드 별도관리
        Dim disNumber As String '  국민등록번호
        Dim teChongto As Integer '  총급여일
        ' 전자서명 추가
        Dim inDate As String '  입력일시
        Dim docDate As String '  진료의사 서명일시
        Dim upDate As String '  변경
        Dim dcDate As String '  폐기
        Dim docUser As String '  진료의사 ID
        Dim upUser As String '  변경
        Dim dcUser As String '  폐기
        Dim docSign As String '  진료의사 서명코드
        Dim inSign As String '  입력
        Dim upSign As String '  변경
        Dim dcSign As String '  폐기
        Dim inCert As String '  입력
        Dim docCert As String '  진료의사
        Dim upCert As String '  변경
        Dim dcCert As String '  폐기
        Dim signFile As String '  서명파일 고유번호
        Dim Etc1 As String ' 'SE변경 2012-04-25 처방전 제조번호 저장필드로 사용
        Dim Etc2 As String '       'SE변경 2012-04-25 제조업무지시번호 저장필드로 사용
        Dim Etc3 As String '       'SE변경 2012-06-15 조제일자 저장필드로 사용
        Dim Etc4 As String '       'SE변경 2012-06-20 퇴원후재처방 저장필드로 사용
        Dim Etc5 As String '       'SE변경 2012-06-20 재처방직원코드 저장필드로 사용
        Dim Etc6 As String '       '스마트이식식스템 오더코드
        Dim Etc7 As String '       '스마트이식식스템 오더명칭
        Dim Etc8 As String '       'SE변경 2015-01-07 원내약조제시작시간
        Dim Etc9 As String '       'SE변경 2015-01-07 원내약조제종료시간
        Dim Etc10 As String '      '2017-12-06 사후처방 저장필드
        Dim Etc11 As String '      'SE변경 2020-11-03 EDI대비 저장필드
        Dim Etc12 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc13 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc14 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc15 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc16 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc17 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc18 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc19 As String '      'SE변경 2020-11-03 EDI대비
        Dim Etc20 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr1 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr2 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr3 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr4 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr5 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr6 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr7 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr8 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr9 As String '       'SE변경 2020-11-03 EDI대비
        Dim Jr10 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr11 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr12 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr13 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr14 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr15 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr16 As String '      'SE변경 2020-11-03 EDI대비
        Dim Jr17 As String '      'SE변경 2020-11-03 3회/WEEK 오더 처방간격
        Dim Jr18 As String '      'SE변경 2020-11-03 3회/WEEK 오더 만료처리
        Dim Jr19 As String 'SE변경 2020-11-03 3회/WEEK 오더 만료처리
        Dim Jr20 As String 'SE변경 2020-11-03 3회/WEEK 오더 만료처리

        Dim encType As String '      '환자정보 암호화타입 추가
        Dim birthDay As String '      '환자정보 생년월일 추가

        Dim skCode As String '    빈박스약 SK코드
        Dim skKwamok As String '  빈박스약 과목코드
        Dim bohunGubun As String

        Dim jrEtc1 As String '         SE변경 2021-07-16 요양기관서식지정
        Dim jrEtc2 As String '         SE변경 2021-07-16 비고(서식("소견서","청구서"...)
        Dim jrEtc3 As String '        SE변경 2021-07-16 목적(필요서류)
        Dim jrEtc4 As String '        SE변경 2021-07-16 발급용도(사증, 재류..)
        Dim jrEtc5 As String '        SE변경 2021-07-16 일본어이름
        Dim jrEtc6 As String '        SE변경 2021-07-16 여권번호
        Dim jrEtc7 As String '        SE변경 2021-07-16 방문일(서식지정용)
        Dim jrEtc8 As String '        SE변경 2021-07-16 협진사유(협진서식지정용) SI260515ASU
        Dim jrEtc9 As String '        SE변경 2021-07-16 소견(협진서식지정용) SI260515ASU
        Dim jrEtc10 As String '       SE변경 2021-07-16 소견(협진서식지정용) SI260515ASU

        Dim Duty As String '          SE변경 2022-04-19 당직조제여부(0:평일, 1:당직) SI220418ASD
        Dim Restrict As String '          SE변경 2022-06-22 취예외약품관리(0:일반,1:냉장,2:냉동,3:금지,4:마약),(5:응급함) SI220622ASD
        Dim Dialysis As String '          SE변경 2022-07-21 혈액투석처방구분(1:혈액투석처방), 
        '                                                   (*+:주의약품) 복수약품 주의약품
        'NA-2022-300259 복약상담
        Dim IJinchal As String
        Dim IKwamok As String
        Dim Jinryogye As String
        Dim examIndex As String '    검사유무

        Dim docJinchal As String ' 전자서명시 어느과로 서명했는지 .....
        Dim docKind As String '   전자서명시 외래/입원중 구분
        Dim docMeonheo As String '   전자서명면허번호 전자서명 타입만XXXXX
        Dim sKwamok As String ' 시술과목 전열차단기 시술과목추가 ASD211129
        Dim exCode As String ' 처방시 검진코드


        ''' <summary>
        ''' Resets every field. Strings become "" and numbers become 0, except the flag fields set
        ''' to "0" below. Call it after declaring a jrRecord so no string field is left as Nothing.
        ''' </summary>
        Sub Initialize()
            Auto = 0
            Saup = ""
            Weibgu = ""
            Chart = ""
            Yuhyung = ""
            Jinchal = ""
            Dd = ""
            Ymd = ""
            Chojae = ""
            Yewe = ""
            Time = ""
            Jy = ""
            Gongje = ""
            Gongsang = ""
            Toyak = 0
            Chong = 0
            Bon = 0
            Chung = 0
            Bigub = 0
            Gyobu = 0
            Chongto = 0
            Gigan = 0
            Cherbang = ""
            ChkTime = ""
            Username = ""
            Suname = ""
            Jumin = ""
            Sex = ""
            Age = 0
            Gaewol = ""
            SaupKiho = ""
            Jungno = ""
            Piboname = ""
            Jongbl = ""
            Kwamok = ""
            SisulKiho = ""
            sjHuhyu = ""
            sjGubun = ""
            Stat = ""
            Simsa = ""
            Gongdong = ""
            Caltext = ""
            DC = ""
            Vcode = ""
            Np = ""
            disNumber = ""
            teChongto = 0
            inDate = ""
            docDate = ""
            upDate = ""
            dcDate = ""
            docUser = ""
            upUser = ""
            dcUser = ""
            docSign = ""
            inSign = ""
            upSign = ""
            dcSign = ""
            inCert = ""
            docCert = ""
            upCert = ""
            dcCert = ""
            signFile = ""
            Etc1 = ""
            Etc2 = ""
            Etc3 = ""
            Etc4 = ""
            Etc5 = ""
            Etc6 = ""
            Etc7 = ""
            Etc8 = ""
            Etc9 = ""
            Etc10 = ""
            Etc11 = ""
            Etc12 = ""
            Etc13 = ""
            Etc14 = ""
            Etc15 = ""
            Etc16 = ""
            Etc17 = ""
            Etc18 = ""
            Etc19 = ""
            Etc20 = ""
            Jr1 = ""
            Jr2 = ""
            Jr3 = ""
            Jr4 = ""
            Jr5 = ""
            Jr6 = ""
            Jr7 = ""
            Jr8 = ""
            Jr9 = ""
            Jr10 = ""
            Jr11 = ""
            Jr12 = ""
            Jr13 = ""
            Jr14 = ""
            Jr15 = ""
            Jr16 = ""
            Jr17 = ""
            Jr18 = ""
            Jr19 = ""
            Jr20 = ""
            encType = ""
            birthDay = ""
            skCode = ""
            skKwamok = ""
            bohunGubun = ""
            jrEtc1 = ""
            jrEtc2 = ""
            jrEtc3 = ""
            jrEtc4 = ""
            jrEtc5 = ""
            jrEtc6 = ""
            jrEtc7 = ""
            jrEtc8 = ""
            jrEtc9 = ""
            jrEtc10 = ""
            ' Duty, Restrict, Dialysis, Jinryogye and examIndex default to "0" rather than "",
            ' matching the 0 codes listed in their field comments.
            Duty = "0"
            Restrict = "0" '//SE220622ASU
            Dialysis = "0" '//SE220721ASU
            IJinchal = ""
            IKwamok = ""
            Jinryogye = "0"
            examIndex = "0"
            docJinchal = ""
            docKind = ""
            docMeonheo = ""
            sKwamok = "" ' ASD211129
            exCode = ""
        End Sub
    End Structure

#End Region

End Class
