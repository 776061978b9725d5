' Stands in for the maker's pelnodexSeek.dll, class clsSeek (loaded by file name): the stock-phrase picker over
' table so. Written anew.
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon

Public Class clsSeek

    ''' <summary>
    ''' Lets the user pick a stock phrase of category gubun ("10" transfer request, "11" transfer reply) on the
    ''' program's connection. Returns the chosen phrase, or a SoModel whose myung is "" when nothing was chosen.
    ''' </summary>
    Public Function SoSearch2(ByVal gubun As String) As SoModel
        Dim result As New SoModel
        result.gubun = SoGubunOf(gubun)
        Dim row As DataRow = Pick(modCommon.myCon, modCommon.WSREC.DBDir, gubun)
        If row IsNot Nothing Then
            result.code = row("so_code") & ""
            result.myung = row("so_myung") & ""
        End If
        Return result
    End Function

    ''' <summary>
    ''' Lets the user pick a stock phrase of category gubun ("12" leave reason) in database wsrec.DBDir on con. The
    ''' chosen phrase comes back in code as gubun followed by its so_code (e.g. "1203"), which is what the caller
    ''' cuts at the third character; code is left as it was when nothing was chosen.
    ''' </summary>
    Public Sub soSearch(ByVal wsrec As WSRECORD, ByVal con As MySqlConnection, ByVal gubun As String, ByRef code As String)
        Dim row As DataRow = Pick(con, wsrec.DBDir, gubun)
        If row IsNot Nothing Then
            code = Left(gubun & "  ", 2) & row("so_code")
        End If
    End Sub

    ''' <summary>
    ''' so_gubun of a phrase category: category 12 (leave reasons) is stored as 'C', the others as their number.
    ''' </summary>
    Private Shared Function SoGubunOf(ByVal gubun As String) As String
        If Trim(gubun) = "12" Then Return "C"
        Return Trim(gubun)
    End Function

    ''' <summary>The so row the user chose in the picker, or Nothing.</summary>
    Private Shared Function Pick(ByVal con As MySqlConnection, ByVal db As String, ByVal gubun As String) As DataRow
        Dim phrases As DataTable = ReadPhrases(con, db, SoGubunOf(gubun))
        Using picker As New SoPickerForm(phrases)
            If picker.ShowDialog() = DialogResult.OK Then Return picker.Chosen
        End Using
        Return Nothing
    End Function

    Private Shared Function ReadPhrases(ByVal con As MySqlConnection, ByVal db As String, ByVal soGubun As String) As DataTable
        If con.State <> ConnectionState.Open Then con.Open()
        If db <> "" AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(db)
        Dim table As New DataTable
        Using cmd As New MySqlCommand("SELECT so_code, so_myung FROM so WHERE so_gubun = @gubun ORDER BY so_code", con)
            cmd.Parameters.AddWithValue("@gubun", soGubun)
            Using adapter As New MySqlDataAdapter(cmd)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>
    ''' The picker window: a filter box (part of the phrase or the start of the code) over the list of phrases;
    ''' 선택, Enter or a double click takes the selected phrase, 취소 or Esc takes none.
    ''' </summary>
    Private Class SoPickerForm
        Inherits Form

        Private ReadOnly phrases As DataTable
        Private ReadOnly txtFilter As New TextBox
        Private ReadOnly lvwList As New ListView

        ''' <summary>The chosen so row (so_code, so_myung) after OK.</summary>
        Public Chosen As DataRow

        Public Sub New(ByVal phrases As DataTable)
            Me.phrases = phrases
            Text = "상용구 검색"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(520, 400)

            Dim lblFilter As New Label With {.Text = "찾기", .Bounds = New Rectangle(10, 13, 40, 20)}
            txtFilter.Bounds = New Rectangle(55, 10, 455, 23)
            AddHandler txtFilter.TextChanged, Sub() Fill()
            AddHandler txtFilter.KeyDown, AddressOf FilterKeyDown

            lvwList.Bounds = New Rectangle(10, 40, 500, 310)
            lvwList.View = View.Details
            lvwList.FullRowSelect = True
            lvwList.MultiSelect = False
            lvwList.HideSelection = False
            lvwList.Columns.Add("코드", 60)
            lvwList.Columns.Add("문구", 415)
            AddHandler lvwList.DoubleClick, Sub() Take()

            Dim btnOk As New Button With {.Text = "선택", .Name = "btnOk", .Bounds = New Rectangle(320, 360, 90, 30)}
            Dim btnCancel As New Button With {.Text = "취소", .Name = "btnCancel", .Bounds = New Rectangle(420, 360, 90, 30), .DialogResult = DialogResult.Cancel}
            AddHandler btnOk.Click, Sub() Take()
            Controls.AddRange({lblFilter, txtFilter, lvwList, btnOk, btnCancel})
            AcceptButton = btnOk
            CancelButton = btnCancel
            Fill()
        End Sub

        ''' <summary>Lists the phrases matching the filter and selects the first.</summary>
        Private Sub Fill()
            Dim filter As String = Trim(txtFilter.Text)
            lvwList.BeginUpdate()
            lvwList.Items.Clear()
            For Each row As DataRow In phrases.Rows
                Dim code As String = row("so_code") & ""
                Dim myung As String = row("so_myung") & ""
                If filter = "" OrElse myung.IndexOf(filter, StringComparison.CurrentCultureIgnoreCase) >= 0 OrElse code.StartsWith(filter, StringComparison.OrdinalIgnoreCase) Then
                    Dim item As New ListViewItem({code, myung.Replace(vbCrLf, " ").Replace(vbLf, " ")})
                    item.Tag = row
                    lvwList.Items.Add(item)
                End If
            Next
            If lvwList.Items.Count > 0 Then lvwList.Items(0).Selected = True
            lvwList.EndUpdate()
        End Sub

        ''' <summary>Up and down in the filter box move the selection in the list.</summary>
        Private Sub FilterKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If lvwList.Items.Count = 0 OrElse (e.KeyCode <> Keys.Down AndAlso e.KeyCode <> Keys.Up) Then Return
            Dim index As Integer = If(lvwList.SelectedIndices.Count > 0, lvwList.SelectedIndices(0), 0)
            index = If(e.KeyCode = Keys.Down, Math.Min(index + 1, lvwList.Items.Count - 1), Math.Max(index - 1, 0))
            lvwList.Items(index).Selected = True
            lvwList.EnsureVisible(index)
            e.Handled = True
        End Sub

        Private Sub Take()
            If lvwList.SelectedItems.Count = 0 Then Return
            Chosen = CType(lvwList.SelectedItems(0).Tag, DataRow)
            DialogResult = DialogResult.OK
        End Sub

    End Class

End Class
