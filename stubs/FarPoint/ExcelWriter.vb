' Stands in for FarPoint Spread's Excel export (FpSpread.SaveExcel with FarPoint.Excel.ExcelSaveFlags): writes each
' sheet's column captions and cell values into a workbook through NPOI.

Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util
Imports NPOI.XSSF.UserModel
Imports FarPoint.Excel

Namespace Global.FarPoint.Win.Spread
    Friend NotInheritable Class ExcelWriter
        Private Sub New()
        End Sub

        ' One worksheet per sheet: row 1 the column captions, then the rows. Hidden columns are written hidden.
        ' Strings stay text, numbers become numbers, Booleans TRUE/FALSE. The stream is left open.
        Friend Shared Function Save(sheets As IEnumerable(Of SheetView), stream As Stream, flags As ExcelSaveFlags) As Boolean
            Try
                Dim wb As IWorkbook
                If (flags And ExcelSaveFlags.UseOOXMLFormat) <> 0 Then wb = New XSSFWorkbook() Else wb = New HSSFWorkbook()
                Dim headStyle As ICellStyle = Nothing
                If (flags And ExcelSaveFlags.DataOnly) = 0 Then
                    headStyle = wb.CreateCellStyle()
                    Dim bold = wb.CreateFont()
                    bold.IsBold = True
                    headStyle.SetFont(bold)
                    headStyle.Alignment = HorizontalAlignment.Center
                End If
                Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each sv In sheets
                    Dim ws = wb.CreateSheet(UniqueName(sv.SheetName, names))
                    Dim head = ws.CreateRow(0)
                    For c = 0 To sv.ColumnCount - 1
                        Dim col = sv.Columns(c)
                        Dim cell = head.CreateCell(c)
                        cell.SetCellValue(col.Label)
                        If headStyle IsNot Nothing Then cell.CellStyle = headStyle
                        ws.SetColumnWidth(c, Math.Max(256, Math.Min(255 * 256, CInt(col.Width * 256 / 7))))
                        If Not col.Visible Then ws.SetColumnHidden(c, True)
                    Next
                    For r = 0 To sv.RowCount - 1
                        Dim row = ws.CreateRow(r + 1)
                        For c = 0 To sv.ColumnCount - 1
                            ' Only each cell's Value is written, so formulas, cell styles and
                            ' spans are not exported here, unlike Spread's SaveExcel, which writes
                            ' them into the workbook.
                            Dim v = sv.Cells(r, c).Value
                            If SheetView.IsEmptyValue(v) Then Continue For
                            WriteValue(row.CreateCell(c), v)
                        Next
                    Next
                Next
                wb.Write(stream, True)
                stream.Flush()
                wb.Close()
                Return True
            Catch ex As Exception
                Trace.WriteLine("SaveExcel failed: " & ex.ToString())
                Return False
            End Try
        End Function

        Private Shared Sub WriteValue(cell As ICell, v As Object)
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Boolean
                    cell.SetCellValue(CBool(v))
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    cell.SetCellValue(Convert.ToDouble(v))
                Case Else
                    Dim s = SheetView.FormatValue(v)
                    If s.Length > 32767 Then s = s.Substring(0, 32767)
                    cell.SetCellValue(s)
            End Select
        End Sub

        Private Shared Function UniqueName(name As String, used As HashSet(Of String)) As String
            Dim baseName = WorkbookUtil.CreateSafeSheetName(If(String.IsNullOrWhiteSpace(name), "Sheet", name))
            Dim candidate = baseName
            Dim n = 2
            While used.Contains(candidate)
                Dim suffix = " (" & n & ")"
                candidate = If(baseName.Length + suffix.Length > 31, baseName.Substring(0, 31 - suffix.Length), baseName) & suffix
                n += 1
            End While
            used.Add(candidate)
            Return candidate
        End Function
    End Class
End Namespace
