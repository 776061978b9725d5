''' <summary>
''' Lets the user choose a new license kind and number to replace an old pair, and hands the result
''' back through public fields. The caller must set baseKind, Ymd and Hanbang before calling
''' licenseLoad, because the combo builders read them. licenseLoad fills the kind list and then
''' loads numbers from the doctor or employee table, keeping only rows valid on Ymd. cmdOK_Click
''' checks the choice and stores it in docKind and docMeonheo, then closes with exChange True. The
''' exit button closes with exChange False, so callers should read docKind and docMeonheo only when
''' exChange is True.
''' </summary>
Public Class frmLicenseExchange

    Public docKind As String = ""
    Public docMeonheo As String = ""
    Public Ymd As String = ""
    Public exChange As Boolean
    Public Hanbang As Boolean
    Public baseKind As String = ""

    Public ExUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Public Sub licenseLoad(ByVal Kind As String, ByVal Meonheo As String)

        cmbOKind.Text = Kind & " " & kindNameSeek(Kind)
        txtOMeonheo.Text = Meonheo
        kindComboSet()
        ' A baseKind of 6 or 7 fixes the new kind to baseKind and ignores the passed Kind.
        Select Case Trim(baseKind)
            Case "6", "7"
                cmbKind.Text = Trim(baseKind) & " " & kindNameSeek(baseKind)
            Case Else
                cmbKind.Text = Kind & " " & kindNameSeek(Kind)
        End Select
        meonheoComboSet()
    End Sub
    Private Sub kindComboSet()

        With cmbKind

            .Items.Clear()

            ' For 6 and 7 the list holds one entry and is disabled, so the kind cannot be changed.
            Select Case Trim(baseKind)
                Case "6"
                    .Items.Add("6 간호사")
                    .Enabled = False
                Case "7"
                    .Items.Add("7 사회복지사")
                    .Enabled = False
                Case Else
                    .Items.Add("1 의사")
                    .Items.Add("2 치과의사")
                    .Items.Add("3 한의사")
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Unlisted codes fall through and return Nothing, which joins as an empty string, so "5" shows
    ''' as "5 ".
    ''' </summary>
    Private Function kindNameSeek(ByVal Kind As String) As String
        Select Case Trim(Kind)
            '`1=의사, 2=치과의사, 3=한의사, 6=간호사, 7=사회복지사))
            Case "1"
                kindNameSeek = "의사"
            Case "2"
                kindNameSeek = "치과의사"
            Case "3"
                kindNameSeek = "한의사"
            Case "6"
                kindNameSeek = "간호사"
            Case "7"
                kindNameSeek = "사회복지사"
        End Select
    End Function

    Private Sub meonheoComboSet()

        ' Kinds 6 and 7 read the employee table by bcode "30" or "31". Every other kind reads the
        ' doctor table.
        Select Case Trim(baseKind)
            Case "6"
                employeeMeonheoComboAdd("30")
            Case "7"
                employeeMeonheoComboAdd("31")
            Case Else
                doctorMeonheoComboAdd()
        End Select

    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside a quoted SQL literal, e.g.
    ''' O'K becomes O''K.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Sub doctorMeonheoComboAdd()

        Dim Meonheo, WorkDoctorName As String
        Dim Works, WorkDoctorCode, DoctorCode As String
        Dim wTable As DataTable

        WorkDoctorCode = ""
        cmbMeonheo.Items.Clear()

        '※ 한의사는 doctor_kwamok >= '80'
        Works = " SELECT doctor_code, doctor_name, doctor_meonheo FROM doctor "
        ' Keeps rows that started on or before Ymd and either have no jungji value or a jungji on
        ' or after Ymd. These are string comparisons, so the dates must share one format.
        Works = Works & " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & SqlText(Ymd) & "' ) "
        Works = Works & " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & SqlText(Ymd) & "' AND doctor_jungji >= '" & SqlText(Ymd) & "' )) "
        ' Hanbang splits doctors by kwamok as text, '80' and up versus below.
        If Hanbang = True Then
            Works = Works & " AND doctor_kwamok >= '80' "
        Else
            Works = Works & " AND doctor_kwamok < '80' "
        End If
        ' Sorting by code and then newest doctor_ymd first lets the loop below keep only the
        ' latest row for each code.
        Works = Works & " ORDER BY doctor_code ASC, doctor_ymd DESC "
        wTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, Works, pelnodexModCommon.modCommon.WSREC.DBDir)

        If wTable.Rows.Count < 1 Then
            wTable = Nothing
            Exit Sub
        End If
        Dim wRow As DataRow
        For Each wRow In wTable.Rows
            DoctorCode = Trim(wRow.Item("doctor_code") & "")
            '※하나의 코드에 1명만 출력
            If Trim(WorkDoctorCode) <> Trim(DoctorCode) Then

                WorkDoctorName = Trim(wRow.Item("doctor_name") & "")
                Meonheo = Trim(wRow.Item("doctor_meonheo") & "")
                ' The number goes through HLeft with width 10, and cmdOK_Click reads the first ten
                ' characters back as the number.
                cmbMeonheo.Items.Add(pelnodexModCommon.modCommon.HLeft(Meonheo, 10, False) & " " & WorkDoctorName)
                WorkDoctorCode = Trim(DoctorCode)

            End If
        Next

        wTable = Nothing

    End Sub

    Private Sub employeeMeonheoComboAdd(ByVal bCode As String)

        Dim Meonheo, EmployeeName As String
        Dim Works As String
        Dim wTable As DataTable

        cmbMeonheo.Items.Clear()
        Works = " SELECT emp_meonheo, emp_name FROM employee "
        Works = Works & " WHERE emp_bcode = '" & SqlText(bCode) & "' "
        ' Selects employees whose emp_ymd to emp_eymd range contains Ymd.
        Works = Works & " AND emp_ymd <= '" & SqlText(Ymd) & "' "
        Works = Works & " AND emp_eymd >= '" & SqlText(Ymd) & "' "
        Works = Works & " ORDER BY emp_name ASC "
        wTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, Works, pelnodexModCommon.modCommon.WSREC.DBDir)

        If wTable.Rows.Count < 1 Then
            wTable = Nothing
            Exit Sub
        End If
        Dim wRow As DataRow
        For Each wRow In wTable.Rows

            EmployeeName = Trim(wRow.Item("emp_name") & "")

            Meonheo = Trim(wRow.Item("emp_meonheo") & "")
            cmbMeonheo.Items.Add(pelnodexModCommon.modCommon.HLeft(Meonheo, 10, False) & " " & EmployeeName)
        Next

        wTable = Nothing

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Dim Oldkind, OldMeonheo As String

        Oldkind = ""
        OldMeonheo = ""

        ' Combo text starts with the one-character kind code, so the first character is the code.
        Oldkind = Microsoft.VisualBasic.Left(cmbOKind.Text, 1)
        OldMeonheo = Trim(txtOMeonheo.Text)
        docKind = Microsoft.VisualBasic.Left(Me.cmbKind.Text, 1)
        ' Typed text is accepted too. Only its first ten characters become the number.
        docMeonheo = Microsoft.VisualBasic.Left(Me.cmbMeonheo.Text, 10)

        Select Case Trim(docKind)
            Case "1", "2", "3", "6", "7"
            Case Else
                pelnodexModCommon.modCommon.Msg("면허종류선택이 잘 못 되었습니다.!!", MessageBoxButtons.OK, 1, "")
                cmbKind.Focus()
                Exit Sub
        End Select

        If Trim(docMeonheo) = "" Then
            pelnodexModCommon.modCommon.Msg("면허번호를 입력하세요.!!", MessageBoxButtons.OK, 1, "")
            cmbMeonheo.Focus()
            Exit Sub
        End If

        If IsNumeric(docMeonheo) = False Then
            pelnodexModCommon.modCommon.Msg("면허번호는 숫자만 입력하세요.!!", MessageBoxButtons.OK, 1, "")
            cmbMeonheo.Focus()
            Exit Sub
        End If

        ' Rejects a choice that repeats both the old kind and the old number. A new number under
        ' the same kind passes.
        If Trim(Oldkind) = Trim(docKind) And Trim(OldMeonheo) = Trim(docMeonheo) Then
            pelnodexModCommon.modCommon.Msg("이전면허번호와 같습니다.!!", MessageBoxButtons.OK, 1, "")
            cmbMeonheo.Focus()
            Exit Sub
        End If

        exChange = True
        Me.Close()

    End Sub

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click

        ' Leaves docKind and docMeonheo as they were.
        exChange = False
        Me.Close()
    End Sub
End Class
