Imports System.Configuration
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins the program as its start does (settings, connection, signed-in user) on fresh sample data.
''' </summary>
Public Module TestDb

    Public Sub Fresh()
        fentaDex.modStart.KoreanCulture()
        If myCon Is Nothing Then
            Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
            Dim config = ConfigurationManager.OpenMappedExeConfiguration(
                New ExeConfigurationFileMap With {.ExeConfigFilename = IO.Path.Combine(dir, "fentaDex.exe.config")},
                ConfigurationUserLevel.None)
            Dim settings As New Specialized.NameValueCollection
            For Each kv As KeyValueConfigurationElement In config.AppSettings.Settings
                settings(kv.Key) = kv.Value
            Next
            fentaDex.modStart.Connect(settings, config.ConnectionStrings.ConnectionStrings("fentaDex").ConnectionString)
        End If
        Dim script As New MySqlScript(myCon, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.sql")))
        script.Execute()
        myCon.ChangeDatabase(WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Fresh data, then the form the start makes of args, shown (Nothing when the start opens none).
    ''' </summary>
    Public Function Open(Of T As Form)(ParamArray args() As String) As T
        Fresh()
        Dim frm = CType(fentaDex.modStart.PrepareForm(args), T)
        frm?.Show()
        Return frm
    End Function

    Public Function Scalar(ByVal sql As String) As String
        Return My_SELECT(myCon, sql, WSREC.DBDir).Rows(0)(0) & ""
    End Function

End Module

''' <summary>
''' Answers the message boxes that a job shows, in order, and keeps their texts; unanswered ones get OK/Yes.
''' A print or file dialog is accepted, a file dialog with FileName typed in.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public FileName As String
    Private ReadOnly answers As Queue(Of DialogResult)
    Private WithEvents timer As New Timer With {.Interval = 30}

    Public Sub New(ParamArray answers() As DialogResult)
        Me.answers = New Queue(Of DialogResult)(answers)
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.Yes)
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible AndAlso f.AcceptButton IsNot Nothing Then
                For Each box In f.Controls.OfType(Of ComboBox)().Where(Function(c) FileName IsNot Nothing AndAlso Not c.Text.Contains("(*."))
                    box.Text = FileName
                Next
                f.AcceptButton.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>The last message shown, or "".</summary>
    Public ReadOnly Property Last As String
        Get
            Return If(Texts.Count > 0, Texts(Texts.Count - 1), "")
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

Public Module ControlEvents

    ''' <summary>
    ''' Raises a control's event as the user's action would, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal target As Control, ByVal onMethod As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {If(e, EventArgs.Empty)})
    End Sub

End Module

''' <summary>
''' Raises a grid's cell event (CellClick, CellDoubleClick) for a left click on row and column, as the mouse does.
''' </summary>
Public Module Grid
    Public Sub RaiseCell(spread As FarPoint.Win.Spread.FpSpread, eventName As String, row As Integer, column As Integer)
        Dim handler = CType(GetType(FarPoint.Win.Spread.FpSpread).GetField(eventName & "Event", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(spread), [Delegate])
        handler.DynamicInvoke(spread, New FarPoint.Win.Spread.CellClickEventArgs(row, column, MouseButtons.Left, False, False))
    End Sub
End Module

Public Module Printed

    ''' <summary>
    ''' The text of the first PDF that the CUPS-PDF printer writes after since (waits up to 30 s; "" when none).
    ''' </summary>
    Public Function PdfText(ByVal since As Date) As String
        Dim dirs = {"/root/PDF", "/var/spool/cups-pdf/ANONYMOUS", IO.Path.Combine(Environment.GetEnvironmentVariable("HOME") & "", "PDF")}
        For i As Integer = 1 To 60
            Dim pdf = dirs.Where(AddressOf IO.Directory.Exists).SelectMany(Function(d) IO.Directory.GetFiles(d, "*.pdf")).
                Where(Function(f) IO.File.GetLastWriteTime(f) >= since).FirstOrDefault()
            If pdf IsNot Nothing Then
                Threading.Thread.Sleep(1000)
                Return Output("pdftotext", "-layout """ & pdf & """ -")
            End If
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>The number of jobs that CUPS has taken for the printer, done or not.</summary>
    Public Function Jobs(ByVal printer As String) As Integer
        Return Output("lpstat", "-W all -o " & printer).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
    End Function

    ''' <summary>What the command writes to standard output.</summary>
    Private Function Output(ByVal command As String, ByVal arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

End Module

''' <summary>
''' Acts on the modal windows a job opens besides message boxes (MyMsg, the signature pad, the phrase picker), one
''' step per window in order, and keeps the MyMsg texts.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly steps As Queue(Of Action(Of Form, Dialogs))
    Private ReadOnly done As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 30}

    Public Sub New(ParamArray steps() As Action(Of Form, Dialogs))
        Me.steps = New Queue(Of Action(Of Form, Dialogs))(steps)
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Visible AndAlso f.Modal AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso Not done.Contains(f) AndAlso steps.Count > 0 Then
                done.Add(f)
                steps.Dequeue()(f, Me)
            End If
        Next
    End Sub

    ''' <summary>MyMsg: keeps the text and presses the button with this caption.</summary>
    Public Shared Function Press(ByVal caption As String) As Action(Of Form, Dialogs)
        Return Sub(f, d)
                   d.Texts.Add(f.Controls.OfType(Of Label)().First().Text)
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
               End Sub
    End Function

    ''' <summary>The signature pad: draws a stroke and presses 확인.</summary>
    Public Shared Function Sign() As Action(Of Form, Dialogs)
        Return Sub(f, d)
                   Dim pad = CType(f.GetType().GetField("pad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Panel)
                   Dim fire = Sub(name As String, x As Integer) pad.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pad, {New MouseEventArgs(MouseButtons.Left, 1, x, 20, 0)})
                   fire("OnMouseDown", 10)
                   fire("OnMouseMove", 200)
                   f.Controls.OfType(Of Button)().First(Function(b) b.Name = "btnOk").PerformClick()
               End Sub
    End Function

    ''' <summary>The signature pad: presses 취소.</summary>
    Public Shared Function Cancel() As Action(Of Form, Dialogs)
        Return Sub(f, d) f.Controls.OfType(Of Button)().First(Function(b) b.Name = "btnCancel").PerformClick()
    End Function

    ''' <summary>The phrase picker: takes the first phrase.</summary>
    Public Shared Function Pick() As Action(Of Form, Dialogs)
        Return Sub(f, d) f.Controls.OfType(Of Button)().First(Function(b) b.Name = "btnOk").PerformClick()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
