Imports fentaDex
Imports Xunit

Public Class frmLicenseExchangeTests

    Private Function Open(ParamArray args() As String) As frmLicenseExchange
        ' The start arguments are the form name, 1, the current licence number, the kind (blank or
        ' padded, as in " 6") and the date. Results come back in exChange, docKind and docMeonheo.
        Return TestDb.Open(Of frmLicenseExchange)(args)
    End Function

    <Fact>
    Public Sub Lists_come_from_doctors_of_the_half_or_employees_of_the_kind()
        Using frm = Open("frmLicenseExchange", "1", "1111111111", "", "20261215")
            ' For the first kind, the list holds doctors counted once per code, with doctor_kwamok
            ' below 80 and active on the date.
            Dim doctors = CInt(TestDb.Scalar("SELECT COUNT(DISTINCT doctor_code) FROM doctor WHERE doctor_kwamok < '80' AND doctor_ymd <= '20261215' AND (doctor_jungji = '' OR doctor_jungji >= '20261215')"))
            Assert.Equal(doctors, frm.cmbMeonheo.Items.Count)
            Assert.Equal(3, frm.cmbKind.Items.Count)
            Assert.Equal("1 의사", frm.cmbKind.Text)
        End Using
        ' Kind " 6" picks the sixth kind and locks cmbKind. The list then holds employees with
        ' emp_bcode 30 whose dates span the given date.
        Using frm = Open("frmLicenseExchange", "1", "2222222222", " 6", "20261215")
            Assert.Equal("6 간호사", frm.cmbKind.Text)
            Dim nurses = CInt(TestDb.Scalar("SELECT COUNT(*) FROM employee WHERE emp_bcode = '30' AND emp_ymd <= '20261215' AND emp_eymd >= '20261215'"))
            Assert.Equal(nurses, frm.cmbMeonheo.Items.Count)
            Assert.False(frm.cmbKind.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Ok_with_a_new_number_returns_kind_and_number()
        Using frm = Open("frmLicenseExchange", "1", "1111111111", "", "20261215"), boxes As New MessageBoxes()
            frm.cmbMeonheo.SelectedIndex = frm.cmbMeonheo.Items.Count - 1
            ' The first ten characters of the chosen entry are what docMeonheo returns.
            Dim chosen = Microsoft.VisualBasic.Left(frm.cmbMeonheo.Text, 10)
            frm.cmdOk.PerformClick()
            Assert.Empty(boxes.Texts)
            Assert.True(frm.exChange)
            Assert.Equal("1", frm.docKind)
            Assert.Equal(chosen, frm.docMeonheo)
        End Using
    End Sub

    <Theory>
    <InlineData("9 기타", "1234567890", "면허종류선택이 잘 못 되었습니다.!!")>
    <InlineData("1 의사", "", "면허번호를 입력하세요.!!")>
    <InlineData("1 의사", "12345A", "면허번호는 숫자만 입력하세요.!!")>
    <InlineData("1 의사", "1111111111", "이전면허번호와 같습니다.!!")>
    Public Sub Ok_checks_the_input(kind As String, number As String, message As String)
        ' Each bad input gets its own message: a kind outside the list, an empty number, a number
        ' with non-digits, or the number passed in. In each case exChange stays False and the form
        ' stays open.
        Using frm = Open("frmLicenseExchange", "1", "1111111111", "", "20261215"), boxes As New MessageBoxes()
            frm.cmbKind.Text = kind
            frm.cmbMeonheo.Text = number
            frm.cmdOk.PerformClick()
            Assert.Equal({message}, boxes.Texts)
            Assert.False(frm.exChange)
            Assert.True(frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_returns_no_change()
        Using frm = Open("frmLicenseExchange", "1", "1111111111", "", "20261215")
            frm.cmbMeonheo.SelectedIndex = 0
            ' Exit ignores the selection made just before.
            frm.btn_Exit.PerformClick()
            Assert.False(frm.exChange)
        End Using
    End Sub

End Class
