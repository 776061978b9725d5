Imports fentaDex
Imports NPOI.SS.UserModel
Imports Xunit

''' <summary>
''' Checks the leave list form by setting its period and filters, pressing its search, print and
''' Excel buttons, and reading back the grid, the printed PDF text, the print-job count or the saved
''' workbook. Open fills the period fields before any search. Charts turns the grid into a comma
''' list of chart numbers in display order, and most assertions compare against that list.
''' </summary>
Public Class frmStayingOverListTests

    ''' <summary>
    ''' Only fills the two period fields as yyyy-MM-dd text; no search runs until a test clicks the
    ''' search button.
    ''' </summary>
    Private Function Open(fromYmd As String, toYmd As String) As frmStayingOverList
        Dim frm = TestDb.Open(Of frmStayingOverList)("frmStayingOverList")
        frm.dt_sYmd.Text = fromYmd
        frm.dt_eYmd.Text = toYmd
        Return frm
    End Function

    ''' <summary>
    ''' Reads the chart column of every row in display order, so an empty result gives an empty
    ''' string and row order is part of each comparison.
    ''' </summary>
    Private Function Charts(frm As frmStayingOverList) As String
        With frm.spr_StayingOver.ActiveSheet
            Return String.Join(",", Enumerable.Range(0, .RowCount).Select(Function(r) .Cells(r, .Columns("차트번호").Index).Value))
        End With
    End Function

    <Fact>
    Public Sub Search_lists_the_leaves_of_the_period()
        Using frm = Open("2026-12-01", "2026-12-15")
            ' Adds a leave for chart 10002 that starts and returns on the same day, from 14:00 to
            ' 16:00, with check value 2, so the last grid row shows a discharge lasting 2:00.
            pelnodexModCommon.modCommon.My_EXECUTE(pelnodexModCommon.modCommon.myCon, "INSERT INTO stayoverlist (sol_itauto, sol_index, sol_check, sol_chart, sol_ibymd, sol_symd, sol_stime, sol_rymd, sol_rtime) VALUES (2, '0', '2', '10002', '20261201', '20261214', '140000', '20261214', '160000')")
            frm.btn_mSearch.PerformClick()
            Assert.Equal("10002,12345,10001,10002,10002", Charts(frm))
            With frm.spr_StayingOver.ActiveSheet
                Assert.Equal("퇴원", .Cells(4, .Columns("상태").Index).Value)
                Assert.Equal("2:00", .Cells(4, .Columns("소요시간").Index).Value)
                Assert.Equal("외박", .Cells(3, .Columns("외출외박").Index).Value)
                Assert.Equal("...", .Cells(3, .Columns("상태").Index).Value)
                Assert.Equal("귀원", .Cells(1, .Columns("상태").Index).Value)
                ' 27:30 shows that durations are counted in total hours and are not wrapped at 24.
                Assert.Equal("27:30", .Cells(1, .Columns("소요시간").Index).Value)
                Assert.Equal("102/0201/01", .Cells(1, .Columns("병실").Index).Value)
            End With
        End Using
    End Sub

    <Theory>
    <InlineData("2026-12-06", "2026-12-12", "", "", "", "12345,10001")>
    <InlineData("2026-12-01", "2026-12-15", "외출", "", "", "10002,10001")>
    <InlineData("2026-12-01", "2026-12-15", "외박", "", "", "12345,10002")>
    <InlineData("2026-12-01", "2026-12-15", "", "02", "", "10002,10002")>
    <InlineData("2026-12-01", "2026-12-15", "", "", "05 의급", "")>
    Public Sub Search_filters(fromYmd As String, toYmd As String, kind As String, doctor As String, yuhyung As String, expected As String)
        Using frm = Open(fromYmd, toYmd)
            ' An empty kind clears both options and leaves the form's starting choice. The doctor
            ' is set by code value and the type by display text, and each is only set when given.
            frm.rb_sort2.Checked = (kind = "외출")
            frm.rb_sort3.Checked = (kind = "외박")
            If doctor <> "" Then frm.cmbJinchal.SelectedValue = doctor
            If yuhyung <> "" Then frm.cmbYuhyung.Text = yuhyung
            frm.btn_mSearch.PerformClick()
            Assert.Equal(expected, Charts(frm))
        End Using
    End Sub

    <Fact>
    Public Sub Print_sends_the_list_with_its_header_to_the_printer()
        Using frm = Open("2026-12-01", "2026-12-15"), boxes As New MessageBoxes()
            frm.rb_sort3.Checked = True
            frm.btn_mSearch.PerformClick()
            ' The mark is taken a second early so that a PDF written in the same second as the
            ' click still counts as newer.
            Dim since = Now.AddSeconds(-1)
            frm.btn_mPrint.PerformClick()
            Dim text = Printed.PdfText(since)
            Assert.Contains("외출/외박 리스트", text)
            Assert.Contains("외출/외박구분 : 외박", text)
            Assert.Contains("2026년 12월 01일 ~ 2026년 12월 15일", text)
            Assert.Contains("Page: 1/1", text)
            Assert.Contains("12345", text)
            Assert.Contains("박민호", text)
        End Using
    End Sub

    <Fact>
    Public Sub Print_goes_to_the_printer_chosen_in_the_dialog()
        ' Answers the printer dialog by typing PDF2 into the first combo box inside any group box
        ' and pressing the accept button; First throws, failing the test, if no such box exists.
        Dim choosePDF2 = Sub(f As Form, d As Dialogs)
                             f.Controls.OfType(Of GroupBox)().SelectMany(Function(g) g.Controls.OfType(Of ComboBox)()).First().Text = "PDF2"
                             f.AcceptButton.PerformClick()
                         End Sub
        Using frm = Open("2026-12-01", "2026-12-15"), dialog As New Dialogs(choosePDF2)
            frm.btn_mSearch.PerformClick()
            Dim before = Printed.Jobs("PDF2")
            frm.btn_mPrint.PerformClick()
            Assert.Equal(before + 1, Printed.Jobs("PDF2"))
        End Using
    End Sub

    <Fact>
    Public Sub Excel_saves_the_rows_to_the_chosen_file()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "stayoverlist-test.xlsx")
        ' Deleting first keeps a workbook left by an earlier run from passing the test;
        ' File.Delete does nothing when the file is absent.
        IO.File.Delete(file)
        ' The name is handed over without its extension, so the test relies on the form adding
        ' .xlsx.
        Using frm = Open("2026-12-01", "2026-12-15"), boxes As New MessageBoxes() With {.FileName = IO.Path.ChangeExtension(file, Nothing)}
            frm.btn_mSearch.PerformClick()
            frm.btn_mExcel.PerformClick()
        End Using
        Using stream = IO.File.OpenRead(file)
            Dim sheet = WorkbookFactory.Create(stream).GetSheetAt(0)
            Assert.Equal("차트번호", sheet.GetRow(0).GetCell(0).StringCellValue)
            Assert.Equal("12345", sheet.GetRow(2).GetCell(0).ToString())
            Assert.Equal("박민호", sheet.GetRow(2).GetCell(1).ToString())
            ' LastRowNum is zero-based, so 4 means a header row plus the period's four leaves;
            ' data row 2 is the second leave in list order, chart 12345.
            Assert.Equal(4, sheet.LastRowNum)
        End Using
    End Sub

End Class
