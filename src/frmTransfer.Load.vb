' Constructor builds the controls, then empties both text boxes and both grids; closing the form
' disposes it, and loading sets a flag that stays False until then.
Partial Public Class frmTransfer
    Inherits DevComponents.DotNetBar.OfficeForm


    Dim FormLoadChk As Boolean = False

    Sub New()
        MyBase.New()

        InitializeComponent()
        Me.txtReply.Text = ""
        Me.txtRequest.Text = ""

        ' InitializeComponentの呼び出しの後で初期化を追加します。

        sprList0.Sheets(0).RowCount = 0
        ' Setting the row count to zero leaves each grid empty when the form first opens.
        sprList1.Sheets(0).RowCount = 0
        Call pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)

    End Sub

    Private Sub frmTransfer_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmTransfer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True
    End Sub
End Class
