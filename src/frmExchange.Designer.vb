Partial Class frmExchange
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExchange))
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtAge = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.dtpIbymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX
        Me.txtSayu = New DevComponents.DotNetBar.Controls.RichTextBoxEx
        Me.dtpTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX
        Me.cmbOJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX
        Me.dtpTeymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.ExpandablePanel2 = New DevComponents.DotNetBar.ExpandablePanel
        Me.chkNotDeferBed = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.grpBedReason = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.txtReason = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.lblReason = New DevComponents.DotNetBar.LabelX
        Me.optBedReason2 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.optBedReason1 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.optBedReason0 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.dtpYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.txtSil = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtBed = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.txtDong = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel
        Me.chk_Exchange = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX
        Me.lab_auto = New DevComponents.DotNetBar.LabelX
        Me.txtOBsCode = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.com_saup = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lab_saup = New DevComponents.DotNetBar.LabelX
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX
        Me.btn_mDelete = New DevComponents.DotNetBar.ButtonX
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX
        Me.ExpandablePanel1 = New DevComponents.DotNetBar.ExpandablePanel
        Me.sprChange = New FarPoint.Win.Spread.FpSpread
        Me.sprChange_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkPRNExchange = New DevComponents.DotNetBar.Controls.CheckBoxX
        CType(Me.dtpIbymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTeymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExpandablePanel2.SuspendLayout()
        Me.grpBedReason.SuspendLayout()
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.ExpandablePanel1.SuspendLayout()
        CType(Me.sprChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChange_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'LabelX5
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(402, 32)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 21)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 64
        Me.LabelX5.Text = "성/나이"
        'LabelX4
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(215, 76)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 21)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 65
        Me.LabelX4.Text = "병      실"
        'LabelX3
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(216, 32)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(71, 21)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 66
        Me.LabelX3.Text = "수진자명"
        'LabelX1
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(13, 32)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(71, 21)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 67
        Me.LabelX1.Text = "차트번호"
        'txtChart
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtChart.Location = New System.Drawing.Point(85, 32)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(116, 21)
        Me.txtChart.TabIndex = 59
        'txtSuname
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txtSuname.Location = New System.Drawing.Point(288, 32)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.Size = New System.Drawing.Size(100, 21)
        Me.txtSuname.TabIndex = 60
        'txtAge
        Me.txtAge.Border.Class = "TextBoxBorder"
        Me.txtAge.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAge.Location = New System.Drawing.Point(474, 32)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.PreventEnterBeep = True
        Me.txtAge.Size = New System.Drawing.Size(56, 21)
        Me.txtAge.TabIndex = 61
        'dtpIbymd
        Me.dtpIbymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpIbymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpIbymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpIbymd.ButtonDropDown.Visible = True
        Me.dtpIbymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpIbymd.IsPopupCalendarOpen = False
        Me.dtpIbymd.Location = New System.Drawing.Point(85, 54)
        Me.dtpIbymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpIbymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpIbymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpIbymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpIbymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpIbymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpIbymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpIbymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpIbymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpIbymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpIbymd.Name = "dtpIbymd"
        Me.dtpIbymd.Size = New System.Drawing.Size(116, 21)
        Me.dtpIbymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpIbymd.TabIndex = 62
        'LabelX2
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(13, 54)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(71, 21)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 68
        Me.LabelX2.Text = "입원일자"
        'LabelX6
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(15, 35)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(71, 21)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 68
        Me.LabelX6.Text = "적용일자"
        'LabelX7
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(15, 90)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(71, 21)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 65
        Me.LabelX7.Text = "사      유"
        'txtSayu
        Me.txtSayu.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtSayu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSayu.Location = New System.Drawing.Point(94, 90)
        Me.txtSayu.Name = "txtSayu"
        Me.txtSayu.Rtf = "{\rtf1\ansi\ansicpg949\deff0\deflang1033\deflangfe1042{\fonttbl{\f0\fnil\fcharset1" & _
            "29 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Msftedit 5.41.21.2510;}\viewkind4\uc1\pard\lang1042\f0\fs1" & _
            "8\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.txtSayu.Size = New System.Drawing.Size(356, 103)
        Me.txtSayu.TabIndex = 71
        'dtpTime
        Me.dtpTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpTime.ButtonDropDown.Visible = True
        Me.dtpTime.CustomFormat = "HH:mm"
        Me.dtpTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtpTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpTime.IsPopupCalendarOpen = False
        Me.dtpTime.Location = New System.Drawing.Point(213, 35)
        Me.dtpTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpTime.MonthCalendar.ClearButtonVisible = True
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTime.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTime.MonthCalendar.TodayButtonVisible = True
        Me.dtpTime.Name = "dtpTime"
        Me.dtpTime.Size = New System.Drawing.Size(113, 21)
        Me.dtpTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpTime.TabIndex = 71
        Me.dtpTime.Value = New Date(2017, 8, 24, 11, 4, 12, 0)
        'LabelX8
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.FontBold = True
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(215, 61)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(71, 21)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 65
        Me.LabelX8.Text = "병      실"
        'cmbOJinchal
        Me.cmbOJinchal.DisplayMember = "Text"
        Me.cmbOJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbOJinchal.DropDownHeight = 200
        Me.cmbOJinchal.DropDownWidth = 150
        Me.cmbOJinchal.FormattingEnabled = True
        Me.cmbOJinchal.IntegralHeight = False
        Me.cmbOJinchal.ItemHeight = 16
        Me.cmbOJinchal.Location = New System.Drawing.Point(85, 76)
        Me.cmbOJinchal.Name = "cmbOJinchal"
        Me.cmbOJinchal.Size = New System.Drawing.Size(116, 22)
        Me.cmbOJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbOJinchal.TabIndex = 66
        'LabelX15
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.FontBold = True
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(13, 77)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(71, 21)
        Me.LabelX15.Symbol = ChrW(&HF0DA)
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 67
        Me.LabelX15.Text = "진 료 실"
        'LabelX9
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.FontBold = True
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(15, 62)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(71, 21)
        Me.LabelX9.Symbol = ChrW(&HF0DA)
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 67
        Me.LabelX9.Text = "진 료 실"
        'cmbJinchal
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.DropDownHeight = 200
        Me.cmbJinchal.DropDownWidth = 150
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.IntegralHeight = False
        Me.cmbJinchal.ItemHeight = 16
        Me.cmbJinchal.Location = New System.Drawing.Point(94, 62)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(113, 22)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 66
        'LabelX12
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.FontBold = True
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(215, 55)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(71, 21)
        Me.LabelX12.Symbol = ChrW(&HF0DA)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 68
        Me.LabelX12.Text = "퇴원일자"
        'dtpTeymd
        Me.dtpTeymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpTeymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTeymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpTeymd.ButtonDropDown.Visible = True
        Me.dtpTeymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpTeymd.IsPopupCalendarOpen = False
        Me.dtpTeymd.Location = New System.Drawing.Point(288, 54)
        Me.dtpTeymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTeymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpTeymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpTeymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTeymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpTeymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpTeymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpTeymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpTeymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpTeymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpTeymd.Name = "dtpTeymd"
        Me.dtpTeymd.Size = New System.Drawing.Size(116, 21)
        Me.dtpTeymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpTeymd.TabIndex = 62
        'ExpandablePanel2
        Me.ExpandablePanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExpandablePanel2.Controls.Add(Me.chkNotDeferBed)
        Me.ExpandablePanel2.Controls.Add(Me.grpBedReason)
        Me.ExpandablePanel2.Controls.Add(Me.dtpYmd)
        Me.ExpandablePanel2.Controls.Add(Me.txtSil)
        Me.ExpandablePanel2.Controls.Add(Me.txtBed)
        Me.ExpandablePanel2.Controls.Add(Me.txtDong)
        Me.ExpandablePanel2.Controls.Add(Me.cmbJinchal)
        Me.ExpandablePanel2.Controls.Add(Me.LabelX8)
        Me.ExpandablePanel2.Controls.Add(Me.LabelX9)
        Me.ExpandablePanel2.Controls.Add(Me.GroupPanel1)
        Me.ExpandablePanel2.Controls.Add(Me.LabelX7)
        Me.ExpandablePanel2.Controls.Add(Me.txtSayu)
        Me.ExpandablePanel2.Controls.Add(Me.dtpTime)
        Me.ExpandablePanel2.Controls.Add(Me.LabelX6)
        Me.ExpandablePanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandablePanel2.ExpandButtonVisible = False
        Me.ExpandablePanel2.HideControlsWhenCollapsed = True
        Me.ExpandablePanel2.Location = New System.Drawing.Point(0, 151)
        Me.ExpandablePanel2.Name = "ExpandablePanel2"
        Me.ExpandablePanel2.Size = New System.Drawing.Size(744, 258)
        Me.ExpandablePanel2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandablePanel2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExpandablePanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel2.Style.GradientAngle = 90
        Me.ExpandablePanel2.TabIndex = 84
        Me.ExpandablePanel2.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel2.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandablePanel2.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExpandablePanel2.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel2.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel2.TitleStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ExpandablePanel2.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel2.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel2.TitleText = "변경정보"
        'chkNotDeferBed
        Me.chkNotDeferBed.BackColor = System.Drawing.Color.Transparent
        Me.chkNotDeferBed.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotDeferBed.Location = New System.Drawing.Point(459, 30)
        Me.chkNotDeferBed.Name = "chkNotDeferBed"
        Me.chkNotDeferBed.Size = New System.Drawing.Size(201, 17)
        Me.chkNotDeferBed.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkNotDeferBed.TabIndex = 374
        Me.chkNotDeferBed.Text = "감산유예병실 적용 안함"
        Me.chkNotDeferBed.TextColor = System.Drawing.Color.Blue
        Me.chkNotDeferBed.Visible = False
        'grpBedReason
        Me.grpBedReason.CanvasColor = System.Drawing.SystemColors.Control
        Me.grpBedReason.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.grpBedReason.Controls.Add(Me.txtReason)
        Me.grpBedReason.Controls.Add(Me.lblReason)
        Me.grpBedReason.Controls.Add(Me.optBedReason2)
        Me.grpBedReason.Controls.Add(Me.optBedReason1)
        Me.grpBedReason.Controls.Add(Me.optBedReason0)
        Me.grpBedReason.DisabledBackColor = System.Drawing.Color.Empty
        Me.grpBedReason.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.grpBedReason.Location = New System.Drawing.Point(459, 50)
        Me.grpBedReason.Name = "grpBedReason"
        Me.grpBedReason.Size = New System.Drawing.Size(275, 142)
        Me.grpBedReason.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.grpBedReason.Style.BackColorGradientAngle = 90
        Me.grpBedReason.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.grpBedReason.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpBedReason.Style.BorderBottomWidth = 1
        Me.grpBedReason.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.grpBedReason.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpBedReason.Style.BorderLeftWidth = 1
        Me.grpBedReason.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpBedReason.Style.BorderRightWidth = 1
        Me.grpBedReason.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.grpBedReason.Style.BorderTopWidth = 1
        Me.grpBedReason.Style.CornerDiameter = 4
        Me.grpBedReason.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.grpBedReason.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.grpBedReason.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpBedReason.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.grpBedReason.TabIndex = 373
        Me.grpBedReason.Text = "자동차보험 2,3인실 입원사유"
        Me.grpBedReason.Visible = False
        'txtReason
        Me.txtReason.Border.Class = "TextBoxBorder"
        Me.txtReason.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtReason.Enabled = False
        Me.txtReason.Location = New System.Drawing.Point(44, 67)
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.PreventEnterBeep = True
        Me.txtReason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReason.Size = New System.Drawing.Size(213, 47)
        Me.txtReason.TabIndex = 4
        'lblReason
        Me.lblReason.BackColor = System.Drawing.Color.Transparent
        Me.lblReason.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblReason.Location = New System.Drawing.Point(3, 67)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(34, 21)
        Me.lblReason.TabIndex = 3
        Me.lblReason.Text = "사유"
        Me.lblReason.TextAlignment = System.Drawing.StringAlignment.Far
        'optBedReason2
        Me.optBedReason2.BackColor = System.Drawing.Color.Transparent
        Me.optBedReason2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optBedReason2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optBedReason2.Checked = True
        Me.optBedReason2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optBedReason2.CheckValue = "Y"
        Me.optBedReason2.Location = New System.Drawing.Point(40, 46)
        Me.optBedReason2.Name = "optBedReason2"
        Me.optBedReason2.Size = New System.Drawing.Size(216, 14)
        Me.optBedReason2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optBedReason2.TabIndex = 2
        Me.optBedReason2.Tag = "2"
        Me.optBedReason2.Text = "환자본인선택"
        'optBedReason1
        Me.optBedReason1.BackColor = System.Drawing.Color.Transparent
        Me.optBedReason1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optBedReason1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optBedReason1.Location = New System.Drawing.Point(40, 26)
        Me.optBedReason1.Name = "optBedReason1"
        Me.optBedReason1.Size = New System.Drawing.Size(216, 14)
        Me.optBedReason1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optBedReason1.TabIndex = 1
        Me.optBedReason1.Tag = "1"
        Me.optBedReason1.Text = "4인실이상 일반병실 부족"
        'optBedReason0
        Me.optBedReason0.BackColor = System.Drawing.Color.Transparent
        Me.optBedReason0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optBedReason0.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optBedReason0.Location = New System.Drawing.Point(40, 7)
        Me.optBedReason0.Name = "optBedReason0"
        Me.optBedReason0.Size = New System.Drawing.Size(100, 14)
        Me.optBedReason0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optBedReason0.TabIndex = 0
        Me.optBedReason0.Tag = "0"
        Me.optBedReason0.Text = "치료목적"
        'dtpYmd
        Me.dtpYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpYmd.ButtonDropDown.Visible = True
        Me.dtpYmd.CustomFormat = "'On' MMMM - dd - yy 'AT' HH:mm"
        Me.dtpYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpYmd.IsPopupCalendarOpen = False
        Me.dtpYmd.Location = New System.Drawing.Point(94, 35)
        Me.dtpYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpYmd.Name = "dtpYmd"
        Me.dtpYmd.Size = New System.Drawing.Size(113, 21)
        Me.dtpYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpYmd.TabIndex = 77
        Me.dtpYmd.Value = New Date(2017, 8, 24, 11, 3, 6, 0)
        'txtSil
        Me.txtSil.Border.Class = "TextBoxBorder"
        Me.txtSil.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSil.Location = New System.Drawing.Point(339, 61)
        Me.txtSil.Name = "txtSil"
        Me.txtSil.PreventEnterBeep = True
        Me.txtSil.Size = New System.Drawing.Size(46, 21)
        Me.txtSil.TabIndex = 75
        Me.txtSil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSil.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtSil.WatermarkImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtSil.WatermarkText = "____"
        'txtBed
        Me.txtBed.Border.Class = "TextBoxBorder"
        Me.txtBed.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtBed.Location = New System.Drawing.Point(391, 61)
        Me.txtBed.Name = "txtBed"
        Me.txtBed.PreventEnterBeep = True
        Me.txtBed.Size = New System.Drawing.Size(34, 21)
        Me.txtBed.TabIndex = 76
        Me.txtBed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtBed.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtBed.WatermarkImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtBed.WatermarkText = "__"
        'txtDong
        Me.txtDong.Border.Class = "TextBoxBorder"
        Me.txtDong.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDong.Location = New System.Drawing.Point(302, 61)
        Me.txtDong.Name = "txtDong"
        Me.txtDong.PreventEnterBeep = True
        Me.txtDong.Size = New System.Drawing.Size(34, 21)
        Me.txtDong.TabIndex = 74
        Me.txtDong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDong.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused
        Me.txtDong.WatermarkImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.txtDong.WatermarkText = "___"
        'GroupPanel1
        Me.GroupPanel1.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.chkPRNExchange)
        Me.GroupPanel1.Controls.Add(Me.chk_Exchange)
        Me.GroupPanel1.Controls.Add(Me.dtpEymd)
        Me.GroupPanel1.Controls.Add(Me.LabelX11)
        Me.GroupPanel1.Controls.Add(Me.dtpSymd)
        Me.GroupPanel1.Controls.Add(Me.LabelX10)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupPanel1.Location = New System.Drawing.Point(5, 200)
        Me.GroupPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(734, 53)
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 72
        Me.GroupPanel1.Text = "데이터 변환 기간설정"
        'chk_Exchange
        Me.chk_Exchange.BackColor = System.Drawing.Color.Transparent
        Me.chk_Exchange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Exchange.Checked = True
        Me.chk_Exchange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Exchange.CheckValue = "Y"
        Me.chk_Exchange.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk_Exchange.Location = New System.Drawing.Point(29, 3)
        Me.chk_Exchange.Name = "chk_Exchange"
        Me.chk_Exchange.Size = New System.Drawing.Size(100, 23)
        Me.chk_Exchange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Exchange.TabIndex = 71
        Me.chk_Exchange.Text = "데이터 변환"
        'dtpEymd
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.CustomFormat = "'On' MMMM - dd - yy 'AT' HH:mm"
        Me.dtpEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(454, 5)
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(113, 21)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEymd.TabIndex = 70
        Me.dtpEymd.Value = New Date(2017, 8, 24, 11, 3, 6, 0)
        'LabelX11
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.FontBold = True
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(364, 5)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(86, 21)
        Me.LabelX11.Symbol = ChrW(&HF0DA)
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 68
        Me.LabelX11.Text = "변환종료일"
        'dtpSymd
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.CustomFormat = "'On' MMMM - dd - yy 'AT' HH:mm"
        Me.dtpSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(230, 5)
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(113, 21)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSymd.TabIndex = 70
        Me.dtpSymd.Value = New Date(2017, 8, 24, 11, 3, 6, 0)
        'LabelX10
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.FontBold = True
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(144, 5)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(83, 21)
        Me.LabelX10.Symbol = ChrW(&HF0DA)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 68
        Me.LabelX10.Text = "변환시작일"
        'lab_auto
        Me.lab_auto.BackColor = System.Drawing.Color.Transparent
        Me.lab_auto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_auto.Location = New System.Drawing.Point(410, 76)
        Me.lab_auto.Name = "lab_auto"
        Me.lab_auto.Size = New System.Drawing.Size(75, 23)
        Me.lab_auto.TabIndex = 73
        Me.lab_auto.Visible = False
        'txtOBsCode
        Me.txtOBsCode.BackgroundStyle.Class = "TextBoxBorder"
        Me.txtOBsCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtOBsCode.Location = New System.Drawing.Point(288, 76)
        Me.txtOBsCode.Name = "txtOBsCode"
        Me.txtOBsCode.Size = New System.Drawing.Size(116, 20)
        Me.txtOBsCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txtOBsCode.TabIndex = 68
        Me.txtOBsCode.Text = ""
        Me.txtOBsCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.com_saup)
        Me.PanelEx2.Controls.Add(Me.lab_saup)
        Me.PanelEx2.Controls.Add(Me.btn_mExit)
        Me.PanelEx2.Controls.Add(Me.btn_mDelete)
        Me.PanelEx2.Controls.Add(Me.btn_mSave)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(744, 47)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 91
        'com_saup
        Me.com_saup.DisplayMember = "text"
        Me.com_saup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_saup.DropDownHeight = 150
        Me.com_saup.DropDownWidth = 150
        Me.com_saup.FormattingEnabled = True
        Me.com_saup.IntegralHeight = False
        Me.com_saup.ItemHeight = 16
        Me.com_saup.Location = New System.Drawing.Point(77, 4)
        Me.com_saup.Name = "com_saup"
        Me.com_saup.Size = New System.Drawing.Size(100, 22)
        Me.com_saup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_saup.TabIndex = 109
        'lab_saup
        Me.lab_saup.AutoSize = True
        Me.lab_saup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_saup.FontBold = True
        Me.lab_saup.ForeColor = System.Drawing.Color.Black
        Me.lab_saup.Location = New System.Drawing.Point(5, 6)
        Me.lab_saup.Name = "lab_saup"
        Me.lab_saup.Size = New System.Drawing.Size(67, 18)
        Me.lab_saup.Symbol = ChrW(&HF0DA)
        Me.lab_saup.SymbolSize = 10.0!
        Me.lab_saup.TabIndex = 108
        Me.lab_saup.Text = "사업자"
        'btn_mExit
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.Location = New System.Drawing.Point(665, 9)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 29)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 107
        Me.btn_mExit.Text = "종료"
        'btn_mDelete
        Me.btn_mDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btn_mDelete.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mDelete.Location = New System.Drawing.Point(589, 9)
        Me.btn_mDelete.Name = "btn_mDelete"
        Me.btn_mDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mDelete.Size = New System.Drawing.Size(75, 29)
        Me.btn_mDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mDelete.Symbol = ChrW(&HF014)
        Me.btn_mDelete.SymbolSize = 15.0!
        Me.btn_mDelete.TabIndex = 105
        Me.btn_mDelete.Text = "삭제"
        'btn_mSave
        Me.btn_mSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.Location = New System.Drawing.Point(513, 9)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSave.Size = New System.Drawing.Size(75, 29)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mSave.Symbol = ChrW(&HF0C7)
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 106
        Me.btn_mSave.Text = "저장"
        Me.btn_mSave.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        'ExpandablePanel1
        Me.ExpandablePanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.ExpandablePanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExpandablePanel1.Controls.Add(Me.cmbOJinchal)
        Me.ExpandablePanel1.Controls.Add(Me.lab_auto)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX15)
        Me.ExpandablePanel1.Controls.Add(Me.txtOBsCode)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX4)
        Me.ExpandablePanel1.Controls.Add(Me.txtChart)
        Me.ExpandablePanel1.Controls.Add(Me.txtAge)
        Me.ExpandablePanel1.Controls.Add(Me.dtpIbymd)
        Me.ExpandablePanel1.Controls.Add(Me.txtSuname)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX12)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX5)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX2)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX1)
        Me.ExpandablePanel1.Controls.Add(Me.dtpTeymd)
        Me.ExpandablePanel1.Controls.Add(Me.LabelX3)
        Me.ExpandablePanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ExpandablePanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpandablePanel1.ExpandButtonVisible = False
        Me.ExpandablePanel1.HideControlsWhenCollapsed = True
        Me.ExpandablePanel1.Location = New System.Drawing.Point(0, 47)
        Me.ExpandablePanel1.Name = "ExpandablePanel1"
        Me.ExpandablePanel1.Size = New System.Drawing.Size(744, 104)
        Me.ExpandablePanel1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandablePanel1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExpandablePanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ExpandablePanel1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.ExpandablePanel1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.ExpandablePanel1.Style.GradientAngle = 90
        Me.ExpandablePanel1.TabIndex = 80
        Me.ExpandablePanel1.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.ExpandablePanel1.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ExpandablePanel1.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ExpandablePanel1.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ExpandablePanel1.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ExpandablePanel1.TitleStyle.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ExpandablePanel1.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.ExpandablePanel1.TitleStyle.GradientAngle = 90
        Me.ExpandablePanel1.TitleText = "환자 정보"
        'sprChange
        Me.sprChange.AccessibleDescription = "sprChange, Sheet1, Row 0, Column 0"
        Me.sprChange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprChange.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChange.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprChange.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprChange.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprChange.Location = New System.Drawing.Point(0, 409)
        Me.sprChange.Name = "sprChange"
        Me.sprChange.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChange_Sheet1})
        Me.sprChange.Size = New System.Drawing.Size(744, 261)
        Me.sprChange.TabIndex = 105
        Me.sprChange.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprChange.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprChange.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        'sprChange_Sheet1
        Me.sprChange_Sheet1.Reset()
        Me.sprChange_Sheet1.SheetName = "Sheet1"
        Me.sprChange_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChange_Sheet1.ColumnCount = 12
        Me.sprChange_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprChange_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "적용일자"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "진료실"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "병실"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "변경사유"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "jincode"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "bscode"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "사용자"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "bshauto"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "입원사유"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "사유내용"
        Me.sprChange_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "감산유예적용안함"
        Me.sprChange_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprChange_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprChange_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(0).Label = "적용일자"
        Me.sprChange_Sheet1.Columns.Get(0).Locked = True
        Me.sprChange_Sheet1.Columns.Get(0).Tag = "적용일자"
        Me.sprChange_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprChange_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprChange_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprChange_Sheet1.Columns.Get(1).Locked = True
        Me.sprChange_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprChange_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(1).Width = 50.0!
        Me.sprChange_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprChange_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChange_Sheet1.Columns.Get(2).Label = "진료실"
        Me.sprChange_Sheet1.Columns.Get(2).Locked = True
        Me.sprChange_Sheet1.Columns.Get(2).Tag = "진료실"
        Me.sprChange_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(2).Width = 115.0!
        Me.sprChange_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprChange_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(3).Label = "병실"
        Me.sprChange_Sheet1.Columns.Get(3).Locked = True
        Me.sprChange_Sheet1.Columns.Get(3).Tag = "병실"
        Me.sprChange_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprChange_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprChange_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChange_Sheet1.Columns.Get(4).Label = "변경사유"
        Me.sprChange_Sheet1.Columns.Get(4).Locked = True
        Me.sprChange_Sheet1.Columns.Get(4).Tag = "변경사유"
        Me.sprChange_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(4).Width = 216.0!
        Me.sprChange_Sheet1.Columns.Get(5).Label = "jincode"
        Me.sprChange_Sheet1.Columns.Get(5).Tag = "jincode"
        Me.sprChange_Sheet1.Columns.Get(5).Visible = False
        Me.sprChange_Sheet1.Columns.Get(5).Width = 70.0!
        Me.sprChange_Sheet1.Columns.Get(6).Label = "bscode"
        Me.sprChange_Sheet1.Columns.Get(6).Tag = "bscode"
        Me.sprChange_Sheet1.Columns.Get(6).Visible = False
        Me.sprChange_Sheet1.Columns.Get(6).Width = 70.0!
        Me.sprChange_Sheet1.Columns.Get(7).Label = "사용자"
        Me.sprChange_Sheet1.Columns.Get(7).Tag = "inuser"
        Me.sprChange_Sheet1.Columns.Get(8).Label = "bshauto"
        Me.sprChange_Sheet1.Columns.Get(8).Tag = "bshauto"
        Me.sprChange_Sheet1.Columns.Get(8).Visible = False
        Me.sprChange_Sheet1.Columns.Get(9).CellType = TextCellType6
        Me.sprChange_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChange_Sheet1.Columns.Get(9).Label = "입원사유"
        Me.sprChange_Sheet1.Columns.Get(9).Locked = True
        Me.sprChange_Sheet1.Columns.Get(9).Tag = "입원사유"
        Me.sprChange_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(10).CellType = TextCellType7
        Me.sprChange_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprChange_Sheet1.Columns.Get(10).Label = "사유내용"
        Me.sprChange_Sheet1.Columns.Get(10).Locked = True
        Me.sprChange_Sheet1.Columns.Get(10).Tag = "사유내용"
        Me.sprChange_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(10).Width = 184.0!
        Me.sprChange_Sheet1.Columns.Get(11).CellType = CheckBoxCellType1
        Me.sprChange_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprChange_Sheet1.Columns.Get(11).Label = "감산유예적용안함"
        Me.sprChange_Sheet1.Columns.Get(11).Tag = "감산유예적용안함"
        Me.sprChange_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.DefaultStyle.Locked = False
        Me.sprChange_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprChange_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprChange_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprChange_Sheet1.Protect = True
        Me.sprChange_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprChange_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprChange_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprChange_Sheet1.SheetCornerStyle.Locked = False
        Me.sprChange_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprChange_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'chkPRNExchange
        Me.chkPRNExchange.BackColor = System.Drawing.Color.Transparent
        Me.chkPRNExchange.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPRNExchange.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chkPRNExchange.Location = New System.Drawing.Point(577, 3)
        Me.chkPRNExchange.Name = "chkPRNExchange"
        Me.chkPRNExchange.Size = New System.Drawing.Size(128, 23)
        Me.chkPRNExchange.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkPRNExchange.TabIndex = 72
        Me.chkPRNExchange.Text = "PRN오더 종료"
        Me.chkPRNExchange.TextColor = System.Drawing.Color.Blue
        'frmExchange
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 670)
        Me.Controls.Add(Me.sprChange)
        Me.Controls.Add(Me.ExpandablePanel2)
        Me.Controls.Add(Me.ExpandablePanel1)
        Me.Controls.Add(Me.PanelEx2)
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExchange"
        Me.Text = "진료실/병실변경"
        CType(Me.dtpIbymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTeymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExpandablePanel2.ResumeLayout(False)
        Me.grpBedReason.ResumeLayout(False)
        CType(Me.dtpYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPanel1.ResumeLayout(False)
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.ExpandablePanel1.ResumeLayout(False)
        CType(Me.sprChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChange_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
