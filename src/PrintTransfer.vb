' Prints a transfer note, or renders it to bitmaps, from a record looked up by its auto key.
' SetPrtStructByAuto loads the record into prtR, splits its request and reply texts on line feeds
' and fixes the page count. Each page, whether from a PrintPage event or the bitmap loop, then
' advances prtR.nowPage, draws the fixed form, and fills in the data with that page's slice of
' request and reply lines.
Imports System.Drawing.Printing
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Public Class PrintTransfer

    ''' <summary>
    ''' State shared between set-up and drawing: Page is the total page count and nowPage the
    ''' 1-based page being drawn, 0 before the first.
    ''' </summary>
    Private prtR As PrintRecord

    Private Structure PrintRecord
        Public Page As Integer
        Public nowPage As Integer
        Public bshR As bshRecord
    End Structure

    Sub Print(ByVal bshAuto As Long)
        SetPrtStructByAuto(bshAuto)
        Dim docToPrint As New System.Drawing.Printing.PrintDocument()
        AddHandler docToPrint.PrintPage, AddressOf OnPrintPage
        docToPrint.Print()
    End Sub

    Function GetBitmapList(ByVal bshAuto As Long) As List(Of Bitmap)
        SetPrtStructByAuto(bshAuto)
        Return GetBmpList()
    End Function

    Private Sub SetPrtStructByAuto(ByVal bshAuto As Long)
        Dim tbshR As bshRecord
        tbshR = GetBshStructByAuto(bshAuto)
        TransferPrinting(tbshR)
    End Sub

    Private Function GetBshStructByAuto(ByVal bshAuto As Long) As bshRecord
        Dim tbshR As New bshRecord
        ' A key of zero or less skips the read and leaves a default record.
        If bshAuto > 0 Then
            bshReadFromAuto(tbshR, bshAuto)
        End If
        Return tbshR
    End Function

    Private Sub TransferPrinting(ByVal tbshR As bshRecord, Optional ByVal printIndex As Integer = 0)
        ' Resetting the whole structure puts nowPage back to 0, so each print or bitmap run counts
        ' its pages from 1.
        prtR = Nothing
        prtR.bshR = tbshR
        With prtR.bshR
            .Requests = Split(.Request, vbLf)
            .Replys = Split(.Reply, vbLf)
            prtR.Page = pageSeek(.Requests, .Replys)
        End With
    End Sub

    ''' <summary>
    ''' Expects prtR to be prepared by SetPrtStructByAuto. The loop body runs at least once, so one
    ''' bitmap comes out even when Page is 1, and one per page after that.
    ''' </summary>
    Function GetBmpList() As List(Of Bitmap)
        Dim PD As New pelnodexDrawPrint.clsDrawPrint
        Dim resultList As New List(Of Bitmap)

        PD.Set_Position_Bmp(pelnodexDrawPrint.KindOfPrintPage.ClinicMode, 100, 150, False)
        Do
            prtR.nowPage += 1
            transferPrintForm(PD)
            transferPrintData(PD)
            resultList.Add(PD.Bmp)
        Loop While prtR.nowPage < prtR.Page

        Return resultList
    End Function

    Private Sub OnPrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim PD As New pelnodexDrawPrint.clsDrawPrint
        PD.Set_Position(e, 100, 150, 0, 0)
        ' The page number advances before drawing, so the data methods see the page they fill; the
        ' event keeps being raised while pages remain.
        prtR.nowPage += 1
        transferPrintForm(PD)
        transferPrintData(PD)
        If prtR.nowPage < prtR.Page Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub transferPrintForm(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint)
        dPrt.Font("돋움", 20, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dPrt.myCelText_ForVB("Transfer Note", 7, 13, 3, 95, "C")

        dPrt.Font("돋움", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dPrt.myDrawBox(3, 13, 95, 13)

        dPrt.myCelText_ForVB("수진자명ː", 13, 16, 3, 14, "R")
        dPrt.myCelText_ForVB("차트번호ː", 13, 16, 26, 39, "R")
        dPrt.myCelText_ForVB("성/나이ː", 13, 16, 51, 60, "R")
        dPrt.myCelText_ForVB("병실ː", 13, 16, 72, 83, "R")

        dPrt.myCelText_ForVB("의뢰일자ː", 16, 19, 3, 14, "R")
        dPrt.myCelText_ForVB("Transfer Toː", 16, 19, 26, 39, "R")
        dPrt.myCelText_ForVB("Fromː", 16, 19, 51, 60, "R")
        dPrt.myCelText_ForVB("입원일자ː", 16, 19, 72, 83, "R")

        dPrt.myDrawBox(3, 19, 95, 19)

        dPrt.Font("돋움", 12, FontStyle.Bold, GraphicsUnit.Point, 1, False)
        dPrt.myCelText_ForVB("Reason For Request ː ", 20, 23, 3, 30, "L")
        dPrt.myCelText_ForVB("Doctor ː ", 20, 23, 62, 77, "L")

        dPrt.myCelText_ForVB("Transfer Note ː ", 57, 60, 3, 30, "L")
        dPrt.myCelText_ForVB("Doctor ː ", 57, 60, 62, 77, "L")

        dPrt.myDrawBox(3, 140, 95, 140)
        ' The footer joins the two name parts, and Trim drops the joining space when either part
        ' is empty.
        dPrt.myCelText_ForVB(Trim(WKSREC(1).Myung1 & " " & WKSREC(1).Myung2), 140, 143, 3, 95, "C")

    End Sub

    Private Sub transferPrintData(ByVal dPrt As pelnodexDrawPrint.clsDrawPrint)
        Dim i, lineOnPage, lineIndex As Integer
        With prtR.bshR
            If prtR.Page > 1 Then
                dPrt.myCelText_ForVB("# Page ː" & prtR.nowPage & "/" & prtR.Page, 10, 13, 50, 95, "R")
            End If

            dPrt.Font("돋움", 11, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            dPrt.myCelText_ForVB(.Suname, 13, 16, 13, 26, "L")

            dPrt.Font("돋움", 10, FontStyle.Bold, GraphicsUnit.Point, 1, False)
            dPrt.myCelText_ForVB(.Chart, 13, 16, 38, 50, "L")
            dPrt.myCelText_ForVB(.Sex & "/" & .Nai, 13, 16, 59, 72, "L")
            dPrt.myCelText_ForVB(pelnodexModCommon.clsIt.GetBsCodeStr(.bsCode), 13, 16, 82, 95, "L")
            ' Val then Format turns a digit string such as 12345678 into 1234-56-78; non-numeric
            ' text becomes 0000-00-00.
            dPrt.myCelText_ForVB(Format(Val(.Ymd), "0000-00-00"), 16, 19, 13, 26, "L")
            dPrt.myCelText_ForVB(jinchalMyungSeek(.Jinchal, .Ymd, ""), 16, 19, 38, 50, "L")
            dPrt.myCelText_ForVB(jinchalMyungSeek(.fromJinchal, .Ymd, ""), 16, 19, 59, 72, "L")
            dPrt.myCelText_ForVB(Format(Val(.AdmissionDate), "0000-00-00"), 16, 19, 82, 95, "L")

            dPrt.myCelText_ForVB(doctorNameSeek(.fromJinchal, .Ymd), 20, 23, 72, 92, "L")

            ' A signature image is drawn only when EMRSIGN is positive and the stored sign value
            ' is a positive number; a failed lookup just leaves the area empty.
            If EMRSIGN > 0 And Val(.reqSign) > 0 Then
                Dim bmp As Image = Get_EMRSign(.reqSign)

                If bmp IsNot Nothing Then
                    dPrt.myDrawPic(bmp, 20, 26, 80, 95)
                    dPrt.myCelText_ForVB("(서명)", 20, 23, 85, 95, "L")
                End If
            End If

            i = 23
            For lineOnPage = 0 To 10
                lineIndex = (prtR.nowPage - 1) * 11 + lineOnPage
                If lineIndex > UBound(.Requests) Then Exit For
                dPrt.myCelText_ForVB(.Requests(lineIndex), i, i + 3, 7, 95, "L")
                i = i + 3
            Next
            dPrt.myCelText_ForVB(doctorNameSeek(.Jinchal, .Ymd), 57, 60, 72, 92, "L")
            If EMRSIGN > 0 And Val(.repSign) > 0 Then
                Dim bmp As Image = Get_EMRSign(.repSign)
                If bmp IsNot Nothing Then
                    dPrt.myDrawPic(bmp, 57, 63, 80, 95)
                    dPrt.myCelText_ForVB("(서명)", 57, 63, 85, 95, "L")
                End If
            End If
            i = 60
            ' Twenty-six reply lines per page run from 60 to 138, just above the footer rule at
            ' 140; a page past the end of either list draws none of its lines.
            For lineOnPage = 0 To 25
                lineIndex = (prtR.nowPage - 1) * 26 + lineOnPage
                If lineIndex > UBound(.Replys) Then Exit For
                dPrt.myCelText_ForVB(.Replys(lineIndex), i, i + 3, 7, 95, "L")
                i = i + 3
            Next
        End With
    End Sub

    ''' <summary>
    ''' The first four characters pick the table and the text from the seventh character on gives
    ''' es_auto, so '1234560042' reads es_auto 42 from emrsign1234. Non-numeric input, a missing
    ''' table, no row or a null es_sign all give Nothing.
    ''' </summary>
    Public Function Get_EMRSign(ByVal esNumber As String) As Image
        If Not IsNumeric(esNumber) Then
            Return Nothing
        End If
        Dim tableName As String = "emrsign" & Left(esNumber, 4)
        Dim esAuto As Double = Val(Mid(esNumber, 7))

        If TableExist(myCon, "", WSREC.DBDir, tableName, False) = False Then
            Return Nothing
        End If

        Dim dTbl As DataTable
        Dim strSQL As String

        strSQL = " SELECT es_sign FROM " & tableName & " "
        strSQL = strSQL & " WHERE es_auto = " & esAuto
        dTbl = My_SELECT(myCon, strSQL, WSREC.DBDir)

        If dTbl.Rows.Count = 0 Then
            dTbl = Nothing
            Return Nothing
        End If

        If dTbl.Rows(0).IsNull("es_sign") Then
            dTbl = Nothing
            Return Nothing
        End If

        Dim iBytes() As Byte = dTbl.Rows(0)("es_sign")
        dTbl = Nothing

        Return ImgLoad(iBytes)


    End Function


    ''' <summary>
    ''' The note needs as many pages as the longer of the two texts, and at least one: 15 request
    ''' lines and 60 reply lines give 2 and 3 pages, so 3.
    ''' </summary>
    Private Function pageSeek(ByVal Requests() As String, ByVal Replys() As String) As Integer
        Dim q_page, r_page As Integer
        q_page = pageSeekFromArray(Requests, 11)
        r_page = pageSeekFromArray(Replys, 26)
        If r_page > q_page Then q_page = r_page
        If q_page = 0 Then q_page = 1

        Return q_page
    End Function

    ''' <summary>
    ''' Ceiling division of the element count by lines per page: 26 lines at 26 per page give 1
    ''' page, 27 give 2.
    ''' </summary>
    Private Function pageSeekFromArray(ByVal Arrays() As String, ByVal nLine As Integer) As Integer
        Dim q_page As Integer
        Dim arrLine As Integer
        arrLine = UBound(Arrays) + 1
        q_page = arrLine \ nLine
        If arrLine Mod nLine > 0 Then q_page = q_page + 1
        Return q_page
    End Function

End Class
