' Declares the designer-side half of a Windows form built on the DotNetBar OfficeForm, holding its
' controls: two FarPoint spreadsheets, date inputs, combo boxes, check boxes, rich text boxes,
' buttons, splitters and a progress bar. Dispose releases the designer's component container
' before the base form tears down its window and child controls. A few Friend and private fields
' at the end carry state that the form's own code reads and changes.
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.FileIO
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTransfer

    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when disposing the component container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), not from
            ' finalization, and it can be Nothing when no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and child controls, so it runs last.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and assigning a new control to a
    ''' field moves those handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAll As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtpYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlReason As Panel
    Friend WithEvents cmbFrom As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblInfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chkExchange As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtpDate As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents cmbTo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Splitter1 As Splitter
    ''' <summary>
    ''' Each spreadsheet is paired with a SheetView field so its first sheet can be reached without
    ''' indexing the Sheets collection.
    ''' </summary>
    Friend WithEvents sprList0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter2 As Splitter
    Friend WithEvents txtRequest As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents sprList1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter3 As Splitter
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtReply As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Friend WithEvents btnSeek0 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnInput0 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSeek1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnInput1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnBatchSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkAllList As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlBatch As Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Bar As ProgressBar
    Friend WithEvents chkPRNExchange As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Friend, so other code in the same assembly can set it before the form is shown.
    ''' </summary>
    Friend UserRecord As pelnodexVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Starts as False until some code sets it.
    ''' </summary>
    Friend TRANSFERINDEX As Boolean
    ''' <summary>
    ''' Starts as Nothing until assigned, so code that reads it must allow for that.
    ''' </summary>
    Friend PJinchal As String
    ''' <summary>
    ''' Dim at class level is Private, so only this class's own code can read or change this
    ''' field.
    ''' </summary>
    Dim CurrentBshRecord As modExchange.bshRecord

End Class
