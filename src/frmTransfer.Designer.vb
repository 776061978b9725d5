Partial Class frmTransfer
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer5 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransfer))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.pnlBatch = New System.Windows.Forms.Panel()
        Me.btnBatchSave = New DevComponents.DotNetBar.ButtonX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkAllList = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtRequest = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSeek0 = New DevComponents.DotNetBar.ButtonX()
        Me.btnInput0 = New DevComponents.DotNetBar.ButtonX()
        Me.pnlReason = New System.Windows.Forms.Panel()
        Me.Bar = New System.Windows.Forms.ProgressBar()
        Me.cmbFrom = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblInfo = New DevComponents.DotNetBar.LabelX()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.chkExchange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.dtpDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.cmbTo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.sprList0 = New FarPoint.Win.Spread.FpSpread()
        Me.sprList0_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.sprList1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprList1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.btnSeek1 = New DevComponents.DotNetBar.ButtonX()
        Me.btnInput1 = New DevComponents.DotNetBar.ButtonX()
        Me.txtReply = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.chkPRNExchange = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelEx2.SuspendLayout()
        Me.pnlBatch.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.pnlReason.SuspendLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList0_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.pnlBatch)
        Me.PanelEx2.Controls.Add(Me.chkAllList)
        Me.PanelEx2.Controls.Add(Me.Label1)
        Me.PanelEx2.Controls.Add(Me.chkAll)
        Me.PanelEx2.Controls.Add(Me.dtpYmd)
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.Controls.Add(Me.btnDelete)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1069, 38)
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.Style.MarginLeft = 10
        Me.PanelEx2.TabIndex = 117
        Me.PanelEx2.Text = "Transfer Note"
        '
        'pnlBatch
        '
        Me.pnlBatch.Controls.Add(Me.btnBatchSave)
        Me.pnlBatch.Controls.Add(Me.Label3)
        Me.pnlBatch.Controls.Add(Me.cmbJinchal)
        Me.pnlBatch.Location = New System.Drawing.Point(478, 4)
        Me.pnlBatch.Name = "pnlBatch"
        Me.pnlBatch.Size = New System.Drawing.Size(287, 29)
        Me.pnlBatch.TabIndex = 131
        Me.pnlBatch.Visible = False
        '
        'btnBatchSave
        '
        Me.btnBatchSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBatchSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBatchSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBatchSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnBatchSave.Location = New System.Drawing.Point(197, 3)
        Me.btnBatchSave.Name = "btnBatchSave"
        Me.btnBatchSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnBatchSave.Size = New System.Drawing.Size(85, 22)
        Me.btnBatchSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBatchSave.Symbol = ChrW(&HF0C7)
        Me.btnBatchSave.SymbolColor = System.Drawing.Color.DarkViolet
        Me.btnBatchSave.SymbolSize = 15.0!
        Me.btnBatchSave.TabIndex = 125
        Me.btnBatchSave.Text = "일괄저장"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "변경진료실"
        '
        'cmbJinchal
        '
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 15
        Me.cmbJinchal.Location = New System.Drawing.Point(73, 3)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(119, 21)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 128
        '
        'chkAllList
        '
        Me.chkAllList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAllList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAllList.Location = New System.Drawing.Point(406, 9)
        Me.chkAllList.Name = "chkAllList"
        Me.chkAllList.Size = New System.Drawing.Size(70, 16)
        Me.chkAllList.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAllList.TabIndex = 124
        Me.chkAllList.Text = "재원환자"
        Me.chkAllList.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(239, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "일자"
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.Location = New System.Drawing.Point(151, 9)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(87, 16)
        Me.chkAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkAll.TabIndex = 122
        Me.chkAll.Text = "진료실전체"
        '
        'dtpYmd
        '
        Me.dtpYmd.AllowEmptyState = False
        Me.dtpYmd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(275, 6)
        '
        '
        '
        Me.dtpYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2018, 10, 1, 0, 0, 0, 0)
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(120, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd.TabIndex = 121
        Me.dtpYmd.Value = New Date(2018, 10, 29, 17, 16, 52, 375)
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSave.Location = New System.Drawing.Point(767, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave.Size = New System.Drawing.Size(59, 26)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 115
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1007, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(59, 26)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 120
        Me.btnExit.Text = "종료"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDelete.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(827, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnDelete.Size = New System.Drawing.Size(59, 26)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.Symbol = ChrW(&HF014)
        Me.btnDelete.SymbolSize = 15.0!
        Me.btnDelete.TabIndex = 117
        Me.btnDelete.Text = "삭제"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(887, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(59, 26)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 118
        Me.btnCancel.Text = "취소"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(947, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(59, 26)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.Symbol = ChrW(&HF02F)
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 119
        Me.btnPrint.Text = "출력"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtRequest)
        Me.Panel1.Controls.Add(Me.PanelEx1)
        Me.Panel1.Controls.Add(Me.pnlReason)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.sprList0)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1069, 324)
        Me.Panel1.TabIndex = 118
        '
        'txtRequest
        '
        '
        '
        '
        Me.txtRequest.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtRequest.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRequest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRequest.Location = New System.Drawing.Point(546, 156)
        Me.txtRequest.Name = "txtRequest"
        Me.txtRequest.Rtf = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs18 txt" &
    "Request\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtRequest.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtRequest.Size = New System.Drawing.Size(523, 168)
        Me.txtRequest.TabIndex = 139
        Me.txtRequest.Text = "txtRequest"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnSeek0)
        Me.PanelEx1.Controls.Add(Me.btnInput0)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(546, 131)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(523, 25)
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.Transparent
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 5
        Me.PanelEx1.TabIndex = 135
        Me.PanelEx1.Text = "Reason For Transfer"
        '
        'btnSeek0
        '
        Me.btnSeek0.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSeek0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeek0.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSeek0.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnSeek0.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSeek0.Location = New System.Drawing.Point(407, 2)
        Me.btnSeek0.Name = "btnSeek0"
        Me.btnSeek0.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSeek0.Size = New System.Drawing.Size(55, 21)
        Me.btnSeek0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSeek0.Symbol = ChrW(&HF0E5)
        Me.btnSeek0.SymbolSize = 15.0!
        Me.btnSeek0.TabIndex = 117
        '
        'btnInput0
        '
        Me.btnInput0.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInput0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInput0.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnInput0.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnInput0.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnInput0.Location = New System.Drawing.Point(465, 2)
        Me.btnInput0.Name = "btnInput0"
        Me.btnInput0.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnInput0.Size = New System.Drawing.Size(55, 21)
        Me.btnInput0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnInput0.Symbol = ChrW(&HF0A9)
        Me.btnInput0.SymbolSize = 15.0!
        Me.btnInput0.TabIndex = 116
        '
        'pnlReason
        '
        Me.pnlReason.Controls.Add(Me.chkPRNExchange)
        Me.pnlReason.Controls.Add(Me.Bar)
        Me.pnlReason.Controls.Add(Me.cmbFrom)
        Me.pnlReason.Controls.Add(Me.lblInfo)
        Me.pnlReason.Controls.Add(Me.dtpEymd)
        Me.pnlReason.Controls.Add(Me.chkExchange)
        Me.pnlReason.Controls.Add(Me.LabelX5)
        Me.pnlReason.Controls.Add(Me.LabelX1)
        Me.pnlReason.Controls.Add(Me.dtpSymd)
        Me.pnlReason.Controls.Add(Me.LabelX4)
        Me.pnlReason.Controls.Add(Me.LabelX2)
        Me.pnlReason.Controls.Add(Me.dtpDate)
        Me.pnlReason.Controls.Add(Me.cmbTo)
        Me.pnlReason.Controls.Add(Me.LabelX3)
        Me.pnlReason.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlReason.Location = New System.Drawing.Point(546, 0)
        Me.pnlReason.Name = "pnlReason"
        Me.pnlReason.Size = New System.Drawing.Size(523, 131)
        Me.pnlReason.TabIndex = 134
        '
        'Bar
        '
        Me.Bar.Location = New System.Drawing.Point(3, 3)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(517, 23)
        Me.Bar.TabIndex = 134
        Me.Bar.Visible = False
        '
        'cmbFrom
        '
        Me.cmbFrom.DisplayMember = "Text"
        Me.cmbFrom.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFrom.FormattingEnabled = True
        Me.cmbFrom.ItemHeight = 15
        Me.cmbFrom.Location = New System.Drawing.Point(109, 34)
        Me.cmbFrom.Name = "cmbFrom"
        Me.cmbFrom.Size = New System.Drawing.Size(140, 21)
        Me.cmbFrom.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbFrom.TabIndex = 125
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        '
        '
        '
        Me.lblInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblInfo.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(5, 6)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(61, 19)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "환자정보"
        '
        'dtpEymd
        '
        Me.dtpEymd.AllowEmptyState = False
        '
        '
        '
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(352, 105)
        '
        '
        '
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2018, 10, 1, 0, 0, 0, 0)
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(120, 21)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEymd.TabIndex = 133
        Me.dtpEymd.Value = New Date(2018, 10, 29, 17, 16, 52, 578)
        '
        'chkExchange
        '
        Me.chkExchange.AutoSize = True
        Me.chkExchange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkExchange.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkExchange.Location = New System.Drawing.Point(109, 83)
        Me.chkExchange.Name = "chkExchange"
        Me.chkExchange.Size = New System.Drawing.Size(94, 19)
        Me.chkExchange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkExchange.TabIndex = 123
        Me.chkExchange.Text = "데이터변환"
        Me.chkExchange.TextColor = System.Drawing.Color.Red
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(270, 105)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(85, 18)
        Me.LabelX5.TabIndex = 132
        Me.LabelX5.Text = "변환종료일자:"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(20, 38)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(92, 16)
        Me.LabelX1.TabIndex = 124
        Me.LabelX1.Text = "Transfer From:"
        '
        'dtpSymd
        '
        Me.dtpSymd.AllowEmptyState = False
        '
        '
        '
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(109, 103)
        '
        '
        '
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2018, 10, 1, 0, 0, 0, 0)
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(120, 21)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSymd.TabIndex = 131
        Me.dtpSymd.Value = New Date(2018, 10, 29, 17, 16, 52, 609)
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(27, 105)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(85, 18)
        Me.LabelX4.TabIndex = 130
        Me.LabelX4.Text = "변환시작일자:"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(270, 38)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(77, 16)
        Me.LabelX2.TabIndex = 126
        Me.LabelX2.Text = "Transfer To:"
        '
        'dtpDate
        '
        Me.dtpDate.AllowEmptyState = False
        '
        '
        '
        Me.dtpDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpDate.ButtonDropDown.Visible = True
        Me.dtpDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpDate.IsPopupCalendarOpen = False
        Me.dtpDate.Location = New System.Drawing.Point(109, 61)
        '
        '
        '
        Me.dtpDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpDate.MonthCalendar.ClearButtonVisible = True
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.DisplayMonth = New Date(2018, 10, 1, 0, 0, 0, 0)
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpDate.MonthCalendar.TodayButtonVisible = True
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpDate.TabIndex = 129
        Me.dtpDate.Value = New Date(2018, 10, 29, 17, 16, 52, 656)
        '
        'cmbTo
        '
        Me.cmbTo.DisplayMember = "Text"
        Me.cmbTo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbTo.FormattingEnabled = True
        Me.cmbTo.ItemHeight = 15
        Me.cmbTo.Location = New System.Drawing.Point(352, 34)
        Me.cmbTo.Name = "cmbTo"
        Me.cmbTo.Size = New System.Drawing.Size(140, 21)
        Me.cmbTo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbTo.TabIndex = 127
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(52, 63)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(60, 18)
        Me.LabelX3.TabIndex = 128
        Me.LabelX3.Text = "전과일자:"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(543, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 324)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'sprList0
        '
        Me.sprList0.AccessibleDescription = "sprList0, Sheet1, Row 0, Column 0, "
        Me.sprList0.Dock = System.Windows.Forms.DockStyle.Left
        Me.sprList0.Location = New System.Drawing.Point(0, 0)
        Me.sprList0.Name = "sprList0"
        Me.sprList0.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList0_Sheet1})
        Me.sprList0.Size = New System.Drawing.Size(543, 324)
        Me.sprList0.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList0.TabIndex = 0
        Me.sprList0.TabStripInsertTab = False
        '
        'sprList0_Sheet1
        '
        Me.sprList0_Sheet1.Reset()
        Me.sprList0_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprList0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList0_Sheet1.ColumnCount = 11
        Me.sprList0_Sheet1.RowCount = 1
        Me.sprList0_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList0_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "입원일자"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "시작일자"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "진료실"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "병실"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "의뢰진료실"
        Me.sprList0_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Auto"
        Me.sprList0_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.sprList0_Sheet1.Columns.Get(0).Label = "C"
        Me.sprList0_Sheet1.Columns.Get(0).Tag = "Select"
        Me.sprList0_Sheet1.Columns.Get(0).Visible = False
        Me.sprList0_Sheet1.Columns.Get(0).Width = 18.0!
        Me.sprList0_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprList0_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprList0_Sheet1.Columns.Get(1).Locked = True
        Me.sprList0_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprList0_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprList0_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList0_Sheet1.Columns.Get(2).Label = "수진자"
        Me.sprList0_Sheet1.Columns.Get(2).Locked = True
        Me.sprList0_Sheet1.Columns.Get(2).Tag = "수진자"
        Me.sprList0_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(2).Width = 50.0!
        Me.sprList0_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprList0_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(3).Label = "성"
        Me.sprList0_Sheet1.Columns.Get(3).Locked = True
        Me.sprList0_Sheet1.Columns.Get(3).Tag = "성"
        Me.sprList0_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(3).Width = 20.0!
        Me.sprList0_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprList0_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(4).Label = "나이"
        Me.sprList0_Sheet1.Columns.Get(4).Locked = True
        Me.sprList0_Sheet1.Columns.Get(4).Tag = "나이"
        Me.sprList0_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(4).Width = 30.0!
        Me.sprList0_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprList0_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(5).Label = "입원일자"
        Me.sprList0_Sheet1.Columns.Get(5).Locked = True
        Me.sprList0_Sheet1.Columns.Get(5).Tag = "입원일자"
        Me.sprList0_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(5).Width = 65.0!
        Me.sprList0_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprList0_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(6).Label = "시작일자"
        Me.sprList0_Sheet1.Columns.Get(6).Locked = True
        Me.sprList0_Sheet1.Columns.Get(6).Tag = "시작일자"
        Me.sprList0_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(6).Width = 65.0!
        Me.sprList0_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprList0_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(7).Label = "진료실"
        Me.sprList0_Sheet1.Columns.Get(7).Locked = True
        Me.sprList0_Sheet1.Columns.Get(7).Tag = "진료실"
        Me.sprList0_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(7).Width = 45.0!
        Me.sprList0_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprList0_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(8).Label = "병실"
        Me.sprList0_Sheet1.Columns.Get(8).Locked = True
        Me.sprList0_Sheet1.Columns.Get(8).Tag = "병실"
        Me.sprList0_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(8).Width = 80.0!
        Me.sprList0_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprList0_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(9).Label = "의뢰진료실"
        Me.sprList0_Sheet1.Columns.Get(9).Locked = True
        Me.sprList0_Sheet1.Columns.Get(9).Tag = "의뢰진료실"
        Me.sprList0_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(9).Width = 70.0!
        Me.sprList0_Sheet1.Columns.Get(10).CellType = TextCellType15
        Me.sprList0_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(10).Label = "Auto"
        Me.sprList0_Sheet1.Columns.Get(10).Locked = True
        Me.sprList0_Sheet1.Columns.Get(10).Tag = "Auto"
        Me.sprList0_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList0_Sheet1.Columns.Get(10).Width = 35.0!
        Me.sprList0_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.DefaultStyle.Locked = False
        Me.sprList0_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList0_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList0_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprList0_Sheet1.Protect = True
        Me.sprList0_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList0_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList0_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList0_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList0_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList0_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList0_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList0_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 362)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1069, 3)
        Me.Splitter2.TabIndex = 119
        Me.Splitter2.TabStop = False
        '
        'sprList1
        '
        Me.sprList1.AccessibleDescription = "sprList1, Sheet1, Row 0, Column 0, "
        Me.sprList1.Dock = System.Windows.Forms.DockStyle.Left
        Me.sprList1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList1.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList1.HorizontalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.sprList1.Location = New System.Drawing.Point(0, 365)
        Me.sprList1.Name = "sprList1"
        Me.sprList1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList1_Sheet1})
        Me.sprList1.Size = New System.Drawing.Size(543, 240)
        Me.sprList1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList1.TabIndex = 120
        Me.sprList1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList1.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList1.VerticalScrollBar.Renderer = FlatScrollBarRenderer5
        '
        'sprList1_Sheet1
        '
        Me.sprList1_Sheet1.Reset()
        Me.sprList1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprList1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList1_Sheet1.ColumnCount = 7
        Me.sprList1_Sheet1.RowCount = 1
        Me.sprList1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "입원일자"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시작일자"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "진료실"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "병실"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "의뢰진료실"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "구분"
        Me.sprList1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Auto"
        Me.sprList1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.sprList1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(0).Label = "입원일자"
        Me.sprList1_Sheet1.Columns.Get(0).Locked = True
        Me.sprList1_Sheet1.Columns.Get(0).Tag = "입원일자"
        Me.sprList1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprList1_Sheet1.Columns.Get(1).CellType = TextCellType11
        Me.sprList1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(1).Label = "시작일자"
        Me.sprList1_Sheet1.Columns.Get(1).Locked = True
        Me.sprList1_Sheet1.Columns.Get(1).Tag = "시작일자"
        Me.sprList1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprList1_Sheet1.Columns.Get(2).CellType = TextCellType12
        Me.sprList1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(2).Label = "진료실"
        Me.sprList1_Sheet1.Columns.Get(2).Locked = True
        Me.sprList1_Sheet1.Columns.Get(2).Tag = "진료실"
        Me.sprList1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(2).Width = 70.0!
        Me.sprList1_Sheet1.Columns.Get(3).CellType = TextCellType16
        Me.sprList1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(3).Label = "병실"
        Me.sprList1_Sheet1.Columns.Get(3).Locked = True
        Me.sprList1_Sheet1.Columns.Get(3).Tag = "병실"
        Me.sprList1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(3).Width = 80.0!
        Me.sprList1_Sheet1.Columns.Get(4).CellType = TextCellType13
        Me.sprList1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(4).Label = "의뢰진료실"
        Me.sprList1_Sheet1.Columns.Get(4).Locked = True
        Me.sprList1_Sheet1.Columns.Get(4).Tag = "의뢰진료실"
        Me.sprList1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList1_Sheet1.Columns.Get(5).CellType = TextCellType14
        Me.sprList1_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(5).Label = "구분"
        Me.sprList1_Sheet1.Columns.Get(5).Locked = True
        Me.sprList1_Sheet1.Columns.Get(5).Tag = "구분"
        Me.sprList1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(5).Width = 90.0!
        Me.sprList1_Sheet1.Columns.Get(6).CellType = TextCellType17
        Me.sprList1_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(6).Label = "Auto"
        Me.sprList1_Sheet1.Columns.Get(6).Locked = True
        Me.sprList1_Sheet1.Columns.Get(6).Tag = "Auto"
        Me.sprList1_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList1_Sheet1.Columns.Get(6).Width = 35.0!
        Me.sprList1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.DefaultStyle.Locked = False
        Me.sprList1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprList1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprList1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(543, 365)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 240)
        Me.Splitter3.TabIndex = 121
        Me.Splitter3.TabStop = False
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.btnSeek1)
        Me.PanelEx3.Controls.Add(Me.btnInput1)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(546, 365)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(523, 25)
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.Transparent
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.Transparent
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.Style.MarginLeft = 5
        Me.PanelEx3.TabIndex = 139
        Me.PanelEx3.Text = "Transfer Note"
        '
        'btnSeek1
        '
        Me.btnSeek1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSeek1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSeek1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSeek1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnSeek1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSeek1.Location = New System.Drawing.Point(407, 2)
        Me.btnSeek1.Name = "btnSeek1"
        Me.btnSeek1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSeek1.Size = New System.Drawing.Size(55, 21)
        Me.btnSeek1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSeek1.Symbol = ChrW(&HF0E5)
        Me.btnSeek1.SymbolSize = 15.0!
        Me.btnSeek1.TabIndex = 119
        '
        'btnInput1
        '
        Me.btnInput1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnInput1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInput1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnInput1.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnInput1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnInput1.Location = New System.Drawing.Point(465, 2)
        Me.btnInput1.Name = "btnInput1"
        Me.btnInput1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnInput1.Size = New System.Drawing.Size(55, 21)
        Me.btnInput1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnInput1.Symbol = ChrW(&HF0A9)
        Me.btnInput1.SymbolSize = 15.0!
        Me.btnInput1.TabIndex = 118
        '
        'txtReply
        '
        '
        '
        '
        Me.txtReply.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtReply.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReply.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReply.Location = New System.Drawing.Point(546, 390)
        Me.txtReply.Name = "txtReply"
        Me.txtReply.Rtf = "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1" &
    "042\f0\fs18 txtReply\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtReply.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtReply.Size = New System.Drawing.Size(523, 215)
        Me.txtReply.TabIndex = 140
        Me.txtReply.Text = "txtReply"
        '
        'chkPRNExchange
        '
        Me.chkPRNExchange.BackColor = System.Drawing.Color.Transparent
        Me.chkPRNExchange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPRNExchange.Enabled = False
        Me.chkPRNExchange.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkPRNExchange.Location = New System.Drawing.Point(352, 83)
        Me.chkPRNExchange.Name = "chkPRNExchange"
        Me.chkPRNExchange.Size = New System.Drawing.Size(128, 17)
        Me.chkPRNExchange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkPRNExchange.TabIndex = 135
        Me.chkPRNExchange.Text = "PRN오더 종료"
        Me.chkPRNExchange.TextColor = System.Drawing.Color.Blue
        '
        'frmTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1069, 605)
        Me.Controls.Add(Me.txtReply)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.sprList1)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx2)
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 100)
        Me.Name = "frmTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Transfer"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.pnlBatch.ResumeLayout(False)
        Me.pnlBatch.PerformLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.pnlReason.ResumeLayout(False)
        Me.pnlReason.PerformLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList0_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
