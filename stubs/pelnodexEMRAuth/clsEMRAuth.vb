' Stand-in for the maker's signature pad / EMR signing module pelnodexEMRAuth.dll (csp: cspEMRAuth.dll), class
' clsEMRAuth, which the program loads by file name. Instead of a signature pad and a certificate it shows a window
' where the signer draws with the mouse; the image is stored in the database as the real module does.
Imports System.Drawing.Imaging
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class clsEMRAuth

    ''' <summary>
    ''' Lets the signer draw a signature. 확인 writes it as a JPEG to imageFile (taken relative to basePath when
    ''' not rooted; its folder is created) and returns True; 취소 writes nothing and returns False.
    ''' </summary>
    Public Function EMRSignRequest(ByVal imageFile As String, ByVal basePath As String) As Boolean
        If String.IsNullOrEmpty(imageFile) Then Return False
        If Not Path.IsPathRooted(imageFile) AndAlso Not String.IsNullOrEmpty(basePath) Then
            imageFile = Path.Combine(basePath, imageFile)
        End If

        Using pad As New SignPadForm
            If pad.ShowDialog() <> DialogResult.OK Then Return False
            Dim folder As String = Path.GetDirectoryName(imageFile)
            If Not String.IsNullOrEmpty(folder) Then Directory.CreateDirectory(folder)
            ' A Windows-style name ("...\tmp\x.jpg") is found in two places under Mono: file functions (Dir, Kill,
            ' FileStream) map it (MONO_IOMAP), GDI+ (New Bitmap(file)) takes it literally. Write it for both.
            Using fs As FileStream = File.Create(imageFile)
                pad.Drawing.Save(fs, ImageFormat.Jpeg)
            End Using
            If Path.DirectorySeparatorChar <> "\"c AndAlso imageFile.Contains("\") Then pad.Drawing.Save(imageFile, ImageFormat.Jpeg)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Stores the bytes of imageFile in column of the row selectSql returns (its first row), through a data
    ''' adapter and command builder on con; selectSql must return the table's primary key. False when the file or
    ''' the row is missing.
    ''' </summary>
    Public Function EMRSignUpdate(ByVal con As MySqlConnection, ByVal selectSql As String, ByVal column As String, ByVal imageFile As String) As Boolean
        If String.IsNullOrEmpty(imageFile) OrElse Not File.Exists(imageFile) Then Return False
        Dim bytes As Byte() = File.ReadAllBytes(imageFile)

        Using adapter As New MySqlDataAdapter(selectSql, con)
            Using builder As New MySqlCommandBuilder(adapter)
                ' Find the row by its key alone.
                builder.ConflictOption = ConflictOption.OverwriteChanges
                Dim table As New DataTable
                adapter.Fill(table)
                If table.Rows.Count = 0 Then Return False
                table.Rows(0)(column) = bytes
                adapter.Update(table)
            End Using
        End Using
        Return True
    End Function

    ''' <summary>
    ''' The signing window: a white area drawn on with the mouse (black pen), 지우기 clears it, 확인 accepts a
    ''' drawing that has at least one stroke, 취소 cancels.
    ''' </summary>
    Private Class SignPadForm
        Inherits Form

        Private ReadOnly pad As New Panel
        Private ReadOnly pen As New Pen(Color.Black, 3)
        Private lastPoint As Point
        Private drawn As Boolean

        ''' <summary>The drawing, white background.</summary>
        Public ReadOnly Drawing As New Bitmap(480, 200)

        Public Sub New()
            Text = "서명"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(500, 270)

            pen.StartCap = Drawing2D.LineCap.Round
            pen.EndCap = Drawing2D.LineCap.Round
            Using g As Graphics = Graphics.FromImage(Drawing)
                g.Clear(Color.White)
            End Using

            pad.SetBounds(10, 10, Drawing.Width, Drawing.Height)
            pad.BackColor = Color.White
            pad.BorderStyle = BorderStyle.FixedSingle
            pad.Cursor = Cursors.Cross
            AddHandler pad.Paint, Sub(s, e) e.Graphics.DrawImageUnscaled(Drawing, 0, 0)
            AddHandler pad.MouseDown, AddressOf PadMouseDown
            AddHandler pad.MouseMove, AddressOf PadMouseMove
            Controls.Add(pad)

            Dim btnClear As New Button With {.Text = "지우기", .Bounds = New Rectangle(10, 225, 90, 32)}
            Dim btnOk As New Button With {.Text = "확인", .Name = "btnOk", .Bounds = New Rectangle(300, 225, 90, 32)}
            Dim btnCancel As New Button With {.Text = "취소", .Name = "btnCancel", .Bounds = New Rectangle(400, 225, 90, 32), .DialogResult = DialogResult.Cancel}
            AddHandler btnClear.Click, AddressOf ClearClick
            AddHandler btnOk.Click, AddressOf OkClick
            Controls.AddRange({btnClear, btnOk, btnCancel})
            CancelButton = btnCancel
        End Sub

        Private Sub PadMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            lastPoint = e.Location
            DrawTo(New Point(e.X + 1, e.Y))
        End Sub

        Private Sub PadMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            DrawTo(e.Location)
        End Sub

        Private Sub DrawTo(ByVal p As Point)
            Using g As Graphics = Graphics.FromImage(Drawing)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.DrawLine(pen, lastPoint, p)
            End Using
            lastPoint = p
            drawn = True
            pad.Invalidate()
        End Sub

        Private Sub ClearClick(ByVal sender As Object, ByVal e As EventArgs)
            Using g As Graphics = Graphics.FromImage(Drawing)
                g.Clear(Color.White)
            End Using
            drawn = False
            pad.Invalidate()
        End Sub

        Private Sub OkClick(ByVal sender As Object, ByVal e As EventArgs)
            If Not drawn Then
                MessageBox.Show("서명을 해 주세요.", "서명", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
            DialogResult = DialogResult.OK
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                pen.Dispose()
                Drawing.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Class
