' Handles the events of the exchange form. Double-clicking a row of the change grid loads that
' row's values into the editing fields through bsDisplay, and the save, delete and exit buttons
' drive mSave, mDelete and mSearch. The dong, sil and bed text boxes are zero-padded and chained
' by Enter and arrow keys. Their combined nine-character code must pass maxBedSeek and
' bsCodeExistSeek before focus moves on. Leaving those boxes calls deferBedCheck, which hides
' chkNotDeferBed and then lets deferBedVisible decide whether to show it. Date changes are checked
' against Ibymd and Teymd, and the form is reset through FormClear once FormLoadChk is set.
Partial Public Class frmExchange
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.

    Private Sub sprChange_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprChange.CellDoubleClick
        Dim argChangeYmd As String = ""
        Dim argChangeStime As String = ""
        Dim argChangeJincode As String = ""
        Dim argChangeBSCode As String = ""
        Dim argChangeReason As String = ""
        Dim argChangeBedReason As String = ""
        Dim argChangeBedReasonText As String = ""
        Dim argNotDeferBed As String
        With sprChange.Sheets(0)
            ' Dashes are stripped from the date cell, and the row is ignored unless the remaining
            ' digits reformat to a valid date; a blank cell gives Val 0, formatted as
            ' "0000-00-00", which IsDate rejects.
            argChangeYmd = Replace(.Cells(e.Row, .Columns("적용일자").Index).Value, "-", "")
            If IsDate(Format(Val(argChangeYmd), "0000-00-00")) = False Then
                Return
            End If
            argChangeStime = Replace(.Cells(e.Row, .Columns("시간").Index).Value, ":", "")
            argChangeJincode = Trim(.Cells(e.Row, .Columns("jincode").Index).Value)
            argChangeBSCode = Replace(.Cells(e.Row, .Columns("bscode").Index).Value, "/", "")
            argChangeReason = Trim(.Cells(e.Row, .Columns("변경사유").Index).Value)
            argChangeBedReason = Trim(.Cells(e.Row, .Columns("입원사유").Index).Value)
            argChangeBedReasonText = Trim(.Cells(e.Row, .Columns("사유내용").Index).Value)
            ' The checkbox column becomes a "1" or "0" flag, so bsDisplay receives it as text.
            argNotDeferBed = If(CBool(.Cells(e.Row, .Columns("감산유예적용안함").Index).Value), "1", "0")
        End With
        bsDisplay(argChangeYmd, argChangeStime, argChangeJincode, argChangeBSCode, argChangeReason, argChangeBedReason, argChangeBedReasonText, argNotDeferBed, True)
    End Sub

    Private Sub btn_mSave_Click(sender As Object, e As EventArgs) Handles btn_mSave.Click
        ' The form closes only when mSave returns True, so a failed save keeps the user's entries
        ' on screen.
        If mSave() = True Then
            Me.Close()
        End If
    End Sub
    Private Sub btn_mDelete_Click(sender As Object, e As EventArgs) Handles btn_mDelete.Click
        ' The grid is searched again after every delete, whatever mDelete did.
        mDelete()
        mSearch()
    End Sub
    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub
    Private Sub btn_mSearch_Click(sender As Object, e As EventArgs)
        mSearch()
    End Sub
    Private Sub txtDong_Leave(sender As Object, e As EventArgs) Handles txtDong.Leave
        deferBedCheck()
    End Sub
    Private Sub txtSil_Leave(sender As Object, e As EventArgs) Handles txtSil.Leave
        deferBedCheck()
    End Sub
    Private Sub txt_Bed_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBed.KeyDown
        Dim argBSCode As String = ""
        Dim argDong As String = ""
        Dim argSil As String = ""
        Dim argBed As String = ""
        Dim argSymd As String = ""
        ' Each box is padded through Val and Format: dong "5" becomes "005", sil "12" becomes
        ' "0012", and bed "3" becomes "03". Non-numeric text turns into zeros. Blank boxes stay
        ' blank so the check below can stop the lookup.
        Select Case Trim(txtDong.Text)
            Case Is = ""
                argDong = ""
            Case Else
                argDong = Format(Val(txtDong.Text), "000")
        End Select
        Select Case Trim(txtSil.Text)
            Case Is = ""
                argSil = ""
            Case Else
                argSil = Format(Val(Trim(txtSil.Text)), "0000")
        End Select
        Select Case Trim(txtBed.Text)
            Case Is = ""
                argBed = ""
            Case Else
                argBed = Format(Val(Trim(txtBed.Text)), "00")
        End Select
        Select Case e.KeyCode
            Case Is = Keys.Return
                If Trim(argDong) = "" Or Trim(argSil) = "" Or Trim(argBed) = "" Then
                    Return
                End If
                ' With the values above, the code is "005001203", nine characters.
                argBSCode = argDong & argSil & argBed
                argSymd = Replace(dtpYmd.Text, "-", "")
                ' Both lookups use dtpYmd with its dashes removed, and either failure leaves focus
                ' in the bed box.
                If maxBedSeek(argDong, argSil, argBed, argSymd) = False Then
                    Return
                End If
                If argBSCode <> "" Then
                    If bsCodeExistSeek(argBSCode, argSymd) = False Then
                        Return
                    End If
                End If
                txtBed.Text = argBed
                txtSayu.Focus()
            ' Down and Up only write back the padded bed and move focus; no lookup runs.
            Case Is = Keys.Down
                txtBed.Text = argBed
                txtSayu.Focus()
            Case Is = Keys.Up
                txtBed.Text = argBed
                txtSil.Focus()
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Repeats the Enter-key validation but ends in deferBedCheck instead of moving focus. Because
    ''' Enter moves focus away, an accepted Enter press runs the lookups a second time here.
    ''' </summary>
    Private Sub txt_Bed_Leave(sender As Object, e As EventArgs) Handles txtBed.Leave
        Dim argBSCode As String = ""
        Dim argDong As String = ""
        Dim argSil As String = ""
        Dim argBed As String = ""
        Dim argSymd As String = ""
        Select Case Trim(txtDong.Text)
            Case Is = ""
                argDong = ""
            Case Else
                argDong = Format(Val(txtDong.Text), "000")
        End Select
        Select Case Trim(txtSil.Text)
            Case Is = ""
                argSil = ""
            Case Else
                argSil = Format(Val(Trim(txtSil.Text)), "0000")
        End Select
        Select Case Trim(txtBed.Text)
            Case Is = ""
                argBed = ""
            Case Else
                argBed = Format(Val(Trim(txtBed.Text)), "00")
        End Select
        If Trim(argDong) = "" Or Trim(argSil) = "" Or Trim(argBed) = "" Then
            Return
        End If
        argBSCode = argDong & argSil & argBed
        argSymd = Replace(dtpYmd.Text, "-", "")
        If maxBedSeek(argDong, argSil, argBed, argSymd) = False Then
            Return
        End If
        If argBSCode <> "" Then
            If bsCodeExistSeek(argBSCode, argSymd) = False Then
                Return
            End If
        End If
        txtBed.Text = argBed
        deferBedCheck()
    End Sub
    Private Sub txt_Dong_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDong.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Return
                txtSil.Focus()
            Case Else

        End Select
    End Sub
    Private Sub txt_Sil_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSil.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Return
                txtBed.Focus()
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' The start picker follows dtpYmd, and the end picker is set one month later through its Text.
    ''' </summary>
    Private Sub dt_Ymd_Leave(sender As Object, e As EventArgs) Handles dtpYmd.Leave
        dtpSymd.Value = dtpYmd.Value
        dtpEymd.Text = dtpSymd.Value.AddMonths(1)
    End Sub
    Private Sub optBedReason0_CheckedChanged(sender As Object, e As EventArgs) Handles optBedReason2.CheckedChanged, optBedReason1.CheckedChanged, optBedReason0.CheckedChanged
        ' Only the radio whose Tag is 0 enables the free-text reason, and any other tag disables
        ' it.
        Select Case Val(sender.Tag)
            Case Is = 0
                txtReason.Enabled = True
            Case Else
                txtReason.Enabled = False
        End Select
    End Sub
    Private Sub dtpYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtpYmd.ValueChanged
        Dim argDYmd As String
        ' FormLoadChk keeps value changes made while the form loads from triggering the checks and
        ' FormClear.
        If FormLoadChk = True Then
            argDYmd = Format(dtpYmd.Value, "yyyyMMdd")
            ' Both dates are yyyyMMdd strings of equal length, so string order matches date order;
            ' a blank Teymd means there is no upper bound.
            If Trim(argDYmd) < Trim(Ibymd) Then
                MsgBox("입원일자( " & Format(Val(Ibymd), "0000년 00월 00일") & ")보다 작습니다.!!", MsgBoxStyle.Information, "샘 플 정 보 (주)")
                Return
            End If
            If Trim(Teymd) <> "" And Trim(argDYmd) > Trim(Teymd) Then
                MsgBox("퇴원일자( " & Format(Val(Teymd), "0000년 00월 00일") & ")보다 큽니다.!!", MsgBoxStyle.Information, "샘 플 정 보 (주)")
                Return
            End If
            FormClear(argDYmd, False)
        End If
    End Sub
    Private Sub deferBedCheck()
        ' The checkbox is reset first, so every early return leaves it hidden and unchecked.
        chkNotDeferBed.Checked = False
        chkNotDeferBed.Visible = False
        Dim argSaup As String = cmbJinchal.Tag
        ' cmbJinchal.Tag must hold a number of at least 1 for the check to go on.
        If Val(argSaup) < 1 Then Return
        Dim argDate As String = Format(dtpYmd.Value, "yyyyMMdd")
        ' Blank boxes still format to "000000000", which passes the length test, while an overlong
        ' entry such as a five-digit sil gives ten characters and stops here.
        Dim argBSCode As String = Format(Val(txtDong.Text), "000") & Format(Val(txtSil.Text), "0000") & Format(Val(txtBed.Text), "00")
        If Trim(argBSCode) = "" Or Len(argBSCode) <> 9 Then Return
        deferBedVisible(argSaup, argBSCode, argDate)
    End Sub

    Private Sub chk_Exchange_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Exchange.CheckedChanged
        ' The print option can be used only while the exchange option is checked.
        chkPRNExchange.Enabled = chk_Exchange.Checked
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose runs even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
