Namespace pelnodexModCommon

    Partial Public Module modCommon

        ''' <summary>
        ''' Modal message with up to three captioned buttons (an empty caption = no button).
        ''' Returns the 1-based button clicked, 0 when the box is closed otherwise.
        ''' n 2 shows a question icon, else information.
        ''' </summary>
        Public Function MyMsg(ByVal text As String, ByVal btn1 As String, ByVal btn2 As String, ByVal btn3 As String,
                              Optional ByVal n As Integer = 1, Optional ByVal title As String = "") As Integer
            ' result stays 0 unless a button's Click handler sets it, so closing the box through
            ' the title bar or the keyboard returns 0.
            Dim result As Integer = 0
            ' Using disposes the form and its controls once ShowDialog returns; result is read
            ' after that because the handlers wrote to the captured local.
            Using f As Form = myDialog.NewDialog(title)
                Dim pic As New PictureBox With {.Image = If(n = 2, SystemIcons.Question, SystemIcons.Information).ToBitmap(),
                                                 .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(12, 12)}
                ' A MaximumSize width of 460 with height 0 makes the AutoSize label wrap long text
                ' at 460 pixels and grow downward without limit.
                Dim lbl As New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(460, 0), .Location = New Point(60, 18)}
                f.Controls.Add(pic)
                f.Controls.Add(lbl)
                Dim buttons As New List(Of Button)
                Dim captions As String() = {btn1, btn2, btn3}
                For i As Integer = 0 To 2
                    ' Null or empty captions are skipped, but each shown button still reports its
                    ' original slot: with btn1 "" and btn2 "OK", the single button returns 2.
                    If String.IsNullOrEmpty(captions(i)) Then Continue For
                    ' Declared inside the loop body, so each Click handler keeps its own 1-based
                    ' slot number.
                    Dim number As Integer = i + 1
                    Dim b As New Button With {.Text = captions(i), .Size = New Size(88, 28)}
                    AddHandler b.Click, Sub()
                                            result = number
                                            f.Close()
                                        End Sub
                    buttons.Add(b)
                Next
                ' The button row starts 16 px below whichever ends lower, the icon or the label;
                ' PreferredSize gives the label's height after wrapping.
                Dim top As Integer = Math.Max(pic.Bottom, lbl.Top + lbl.PreferredSize.Height) + 16
                ' Each button takes 94 px (88 wide plus a 6 px gap), plus a 12 px margin. For
                ' example, a label ending at 300 with two buttons (188) gives a width of 312.
                Dim width As Integer = Math.Max(lbl.Left + lbl.PreferredSize.Width, buttons.Count * 94) + 12
                For i As Integer = 0 To buttons.Count - 1
                    ' Right-aligns the row. With width 312 and two buttons, button 0 sits at
                    ' 312-12-188+6 = 118 and button 1 at 212, whose right edge 300 leaves the 12
                    ' px margin.
                    buttons(i).Location = New Point(width - 12 - (buttons.Count - i) * 94 + 6, top)
                    f.Controls.Add(buttons(i))
                Next
                ' Enter clicks the first shown button; with no buttons, only closing the window
                ' ends the box, returning 0.
                If buttons.Count > 0 Then f.AcceptButton = buttons(0)
                ' Height is the button top plus the 28 px button height plus a 12 px bottom
                ' margin.
                f.ClientSize = New Size(width, top + 28 + 12)
                f.ShowDialog()
            End Using
            Return result
        End Function

    End Module

    ''' <summary>
    ''' Small modal pickers.
    ''' </summary>
    Public Class myDialog

        ''' <summary>
        ''' Shared form factory for MyMsg, ShowList and AskText, giving a fixed-size, centred dialog
        ''' kept out of the taskbar. The caller owns and disposes the form, and a Nothing title
        ''' becomes "".
        ''' </summary>
        Friend Shared Function NewDialog(ByVal title As String) As Form
            Return New Form With {.Text = If(title, ""), .FormBorderStyle = FormBorderStyle.FixedDialog,
                                  .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False,
                                  .MaximizeBox = False, .ShowInTaskbar = False, .KeyPreview = True}
        End Function

        ''' <summary>
        ''' Lets the user pick one entry of items ("key name" lines); returns its key, "" on cancel.
        ''' </summary>
        Public Shared Function ShowList(ByVal items As IDictionary(Of String, String), ByVal prompt As String) As String
            ' prompt serves both as the window title and as the label text.
            Using f As Form = NewDialog(prompt)
                Dim lbl As New Label With {.Text = prompt, .AutoSize = True, .Location = New Point(12, 12)}
                Dim lst As New ListBox With {.Location = New Point(12, 36), .Size = New Size(300, 160), .IntegralHeight = False}
                For Each pair As KeyValuePair(Of String, String) In items
                    lst.Items.Add(New csComboItem(pair.Key & " " & pair.Value, pair.Key))
                Next
                If lst.Items.Count > 0 Then lst.SelectedIndex = 0
                Dim ok As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Location = New Point(146, 206), .Size = New Size(80, 28)}
                Dim cancel As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel, .Location = New Point(232, 206), .Size = New Size(80, 28)}
                ' Setting DialogResult on the modal form closes it as if OK were pressed; a
                ' double-click with no selection is ignored.
                AddHandler lst.DoubleClick, Sub() If lst.SelectedIndex >= 0 Then f.DialogResult = DialogResult.OK
                f.Controls.AddRange(New Control() {lbl, lst, ok, cancel})
                f.AcceptButton = ok
                f.CancelButton = cancel
                f.ClientSize = New Size(324, 246)
                ' Cancel, Escape or closing the window all give a non-OK result and return "".
                If f.ShowDialog() <> DialogResult.OK OrElse lst.SelectedItem Is Nothing Then Return ""
                Return DirectCast(lst.SelectedItem, csComboItem).Value
            End Using
        End Function

        ''' <summary>
        ''' Asks for one line of text; returns it, Nothing on cancel.
        ''' </summary>
        Friend Shared Function AskText(ByVal title As String, ByVal prompt As String, ByVal defaultText As String) As String
            Using f As Form = NewDialog(title)
                Dim lbl As New Label With {.Text = prompt, .AutoSize = True, .Location = New Point(12, 12)}
                Dim txt As New TextBox With {.Text = If(defaultText, ""), .Location = New Point(12, 36), .Width = 300}
                Dim ok As New Button With {.Text = "찾기", .DialogResult = DialogResult.OK, .Location = New Point(146, 70), .Size = New Size(80, 28)}
                Dim cancel As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel, .Location = New Point(232, 70), .Size = New Size(80, 28)}
                f.Controls.AddRange(New Control() {lbl, txt, ok, cancel})
                f.AcceptButton = ok
                f.CancelButton = cancel
                f.ClientSize = New Size(324, 110)
                ' Selecting the default text lets typing replace it, such as the previous search
                ' offered by SprSearchShow.
                txt.SelectAll()
                ' Cancel returns Nothing rather than "", though SprSearchShow treats both as no
                ' search.
                If f.ShowDialog() <> DialogResult.OK Then Return Nothing
                Return txt.Text
            End Using
        End Function

    End Class

End Namespace
