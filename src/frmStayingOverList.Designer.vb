Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStayingOverList
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStayingOverList))
        Me.Bar2 = New DevComponents.DotNetBar.Bar()
        Me.lab_information = New DevComponents.DotNetBar.LabelItem()
        Me.ProgressBarItem1 = New DevComponents.DotNetBar.ProgressBarItem()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.pnlTopLeft = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.lab_saup = New DevComponents.DotNetBar.LabelX()
        Me.com_saup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.rb_sort3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.com_bydong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.dt_eYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dt_sYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.cmbYuhyung = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.spr_StayingOver = New FarPoint.Win.Spread.FpSpread()
        Me.spr_StayingOver_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlTopLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTopLeft.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.dt_eYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_sYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_StayingOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_StayingOver_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bar2
        '
        Me.Bar2.AntiAlias = True
        Me.Bar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar2.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.Bar2.IsMaximized = False
        Me.Bar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.lab_information, Me.ProgressBarItem1})
        Me.Bar2.Location = New System.Drawing.Point(0, 909)
        Me.Bar2.Name = "Bar2"
        Me.Bar2.Size = New System.Drawing.Size(1280, 21)
        Me.Bar2.Stretch = True
        Me.Bar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Bar2.TabIndex = 108
        Me.Bar2.TabStop = False
        Me.Bar2.Text = "Bar2"
        '
        'lab_information
        '
        Me.lab_information.Name = "lab_information"
        '
        'ProgressBarItem1
        '
        Me.ProgressBarItem1.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarItem1.BeginGroup = True
        Me.ProgressBarItem1.ChunkGradientAngle = 0.0!
        Me.ProgressBarItem1.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ProgressBarItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ProgressBarItem1.Name = "ProgressBarItem1"
        Me.ProgressBarItem1.RecentlyUsed = False
        Me.ProgressBarItem1.Visible = False
        Me.ProgressBarItem1.Width = 300
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnlTop.Controls.Add(Me.PanelControl1)
        Me.pnlTop.Controls.Add(Me.pnlTopLeft)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1280, 69)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 107
        '
        'pnlTopLeft
        '
        Me.pnlTopLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlTopLeft.Controls.Add(Me.LabelControl1)
        Me.pnlTopLeft.Controls.Add(Me.LabelX4)
        Me.pnlTopLeft.Controls.Add(Me.cmbJinchal)
        Me.pnlTopLeft.Controls.Add(Me.lab_saup)
        Me.pnlTopLeft.Controls.Add(Me.com_saup)
        Me.pnlTopLeft.Controls.Add(Me.GroupPanel1)
        Me.pnlTopLeft.Controls.Add(Me.LabelX1)
        Me.pnlTopLeft.Controls.Add(Me.LabelX2)
        Me.pnlTopLeft.Controls.Add(Me.com_bydong)
        Me.pnlTopLeft.Controls.Add(Me.dt_eYmd)
        Me.pnlTopLeft.Controls.Add(Me.LabelX3)
        Me.pnlTopLeft.Controls.Add(Me.dt_sYmd)
        Me.pnlTopLeft.Controls.Add(Me.cmbYuhyung)
        Me.pnlTopLeft.Controls.Add(Me.LabelX5)
        Me.pnlTopLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopLeft.Name = "pnlTopLeft"
        Me.pnlTopLeft.Size = New System.Drawing.Size(885, 69)
        Me.pnlTopLeft.TabIndex = 126
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(177, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(9, 14)
        Me.LabelControl1.TabIndex = 126
        Me.LabelControl1.Text = "~"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(283, 10)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(48, 18)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 124
        Me.LabelX4.Text = "진찰실"
        '
        'cmbJinchal
        '
        Me.cmbJinchal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbJinchal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.DropDownHeight = 150
        Me.cmbJinchal.DropDownWidth = 150
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.IntegralHeight = False
        Me.cmbJinchal.ItemHeight = 17
        Me.cmbJinchal.Items.AddRange(New Object() {Me.ComboItem5, Me.ComboItem6})
        Me.cmbJinchal.Location = New System.Drawing.Point(331, 8)
        Me.cmbJinchal.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(85, 23)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbJinchal.TabIndex = 125
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "ComboItem1"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "ComboItem2"
        '
        'lab_saup
        '
        Me.lab_saup.AutoSize = True
        '
        '
        '
        Me.lab_saup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_saup.FontBold = True
        Me.lab_saup.ForeColor = System.Drawing.Color.Black
        Me.lab_saup.Location = New System.Drawing.Point(430, 10)
        Me.lab_saup.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.lab_saup.Name = "lab_saup"
        Me.lab_saup.Size = New System.Drawing.Size(48, 18)
        Me.lab_saup.SymbolSize = 10.0!
        Me.lab_saup.TabIndex = 112
        Me.lab_saup.Text = "사업자"
        '
        'com_saup
        '
        Me.com_saup.DisplayMember = "text"
        Me.com_saup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_saup.DropDownHeight = 150
        Me.com_saup.DropDownWidth = 150
        Me.com_saup.FormattingEnabled = True
        Me.com_saup.IntegralHeight = False
        Me.com_saup.ItemHeight = 17
        Me.com_saup.Location = New System.Drawing.Point(479, 8)
        Me.com_saup.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.com_saup.Name = "com_saup"
        Me.com_saup.Size = New System.Drawing.Size(100, 23)
        Me.com_saup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_saup.TabIndex = 113
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.GroupPanel1.Controls.Add(Me.rb_sort3)
        Me.GroupPanel1.Controls.Add(Me.rb_sort1)
        Me.GroupPanel1.Controls.Add(Me.rb_sort2)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(644, 8)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(180, 24)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 69
        '
        'rb_sort3
        '
        Me.rb_sort3.AutoSize = True
        '
        '
        '
        Me.rb_sort3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort3.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort3.Location = New System.Drawing.Point(111, -1)
        Me.rb_sort3.Name = "rb_sort3"
        Me.rb_sort3.Size = New System.Drawing.Size(54, 18)
        Me.rb_sort3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rb_sort3.TabIndex = 65
        Me.rb_sort3.Text = "외박"
        '
        'rb_sort1
        '
        Me.rb_sort1.AutoSize = True
        '
        '
        '
        Me.rb_sort1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort1.Checked = True
        Me.rb_sort1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rb_sort1.CheckValue = "Y"
        Me.rb_sort1.Location = New System.Drawing.Point(0, -1)
        Me.rb_sort1.Name = "rb_sort1"
        Me.rb_sort1.Size = New System.Drawing.Size(54, 18)
        Me.rb_sort1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rb_sort1.TabIndex = 65
        Me.rb_sort1.Text = "전체"
        '
        'rb_sort2
        '
        Me.rb_sort2.AutoSize = True
        '
        '
        '
        Me.rb_sort2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort2.Location = New System.Drawing.Point(56, -1)
        Me.rb_sort2.Name = "rb_sort2"
        Me.rb_sort2.Size = New System.Drawing.Size(54, 18)
        Me.rb_sort2.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.rb_sort2.TabIndex = 65
        Me.rb_sort2.Text = "외출"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(18, 10)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(34, 18)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 60
        Me.LabelX1.Text = "병동"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(606, 10)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(34, 18)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 60
        Me.LabelX2.Text = "구분"
        '
        'com_bydong
        '
        Me.com_bydong.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_bydong.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_bydong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_bydong.DropDownHeight = 150
        Me.com_bydong.DropDownWidth = 150
        Me.com_bydong.FormattingEnabled = True
        Me.com_bydong.IntegralHeight = False
        Me.com_bydong.ItemHeight = 17
        Me.com_bydong.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.com_bydong.Location = New System.Drawing.Point(54, 8)
        Me.com_bydong.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.com_bydong.Name = "com_bydong"
        Me.com_bydong.Size = New System.Drawing.Size(85, 23)
        Me.com_bydong.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_bydong.TabIndex = 121
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "ComboItem1"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "ComboItem2"
        '
        'dt_eYmd
        '
        '
        '
        '
        Me.dt_eYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_eYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_eYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dt_eYmd.ButtonDropDown.Visible = True
        Me.dt_eYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_eYmd.IsPopupCalendarOpen = False
        Me.dt_eYmd.Location = New System.Drawing.Point(193, 37)
        Me.dt_eYmd.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        '
        '
        '
        Me.dt_eYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_eYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_eYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparator
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_eYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_eYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_eYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_eYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_eYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_eYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_eYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_eYmd.Name = "dt_eYmd"
        Me.dt_eYmd.Size = New System.Drawing.Size(116, 22)
        Me.dt_eYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_eYmd.TabIndex = 62
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(149, 10)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(34, 18)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 122
        Me.LabelX3.Text = "유형"
        '
        'dt_sYmd
        '
        '
        '
        '
        Me.dt_sYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_sYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dt_sYmd.ButtonDropDown.Visible = True
        Me.dt_sYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_sYmd.IsPopupCalendarOpen = False
        Me.dt_sYmd.Location = New System.Drawing.Point(54, 37)
        Me.dt_sYmd.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        '
        '
        '
        Me.dt_sYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_sYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparator
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_sYmd.Name = "dt_sYmd"
        Me.dt_sYmd.Size = New System.Drawing.Size(116, 22)
        Me.dt_sYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_sYmd.TabIndex = 62
        '
        'cmbYuhyung
        '
        Me.cmbYuhyung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbYuhyung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbYuhyung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYuhyung.DropDownHeight = 150
        Me.cmbYuhyung.DropDownWidth = 150
        Me.cmbYuhyung.FormattingEnabled = True
        Me.cmbYuhyung.IntegralHeight = False
        Me.cmbYuhyung.ItemHeight = 17
        Me.cmbYuhyung.Items.AddRange(New Object() {Me.ComboItem3, Me.ComboItem4})
        Me.cmbYuhyung.Location = New System.Drawing.Point(185, 8)
        Me.cmbYuhyung.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.cmbYuhyung.Name = "cmbYuhyung"
        Me.cmbYuhyung.Size = New System.Drawing.Size(85, 23)
        Me.cmbYuhyung.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbYuhyung.TabIndex = 123
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "ComboItem1"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "ComboItem2"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(19, 39)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(34, 18)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 60
        Me.LabelX5.Text = "일자"
        '
        'btn_mSearch
        '
        Me.btn_mSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_mSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_mSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSearch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mSearch.Location = New System.Drawing.Point(20, 0)
        Me.btn_mSearch.Name = "btn_mSearch"
        Me.btn_mSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSearch.Size = New System.Drawing.Size(75, 69)
        Me.btn_mSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mSearch.Symbol = ChrW(&HF002)
        Me.btn_mSearch.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btn_mSearch.SymbolSize = 12.0!
        Me.btn_mSearch.TabIndex = 124
        Me.btn_mSearch.Text = "조회"
        '
        'btn_mCancel
        '
        Me.btn_mCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_mCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_mCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mCancel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mCancel.Location = New System.Drawing.Point(95, 0)
        Me.btn_mCancel.Name = "btn_mCancel"
        Me.btn_mCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mCancel.Size = New System.Drawing.Size(75, 69)
        Me.btn_mCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mCancel.Symbol = ChrW(&HF01E)
        Me.btn_mCancel.SymbolSize = 12.0!
        Me.btn_mCancel.TabIndex = 123
        Me.btn_mCancel.Text = "취소"
        '
        'btn_mPrint
        '
        Me.btn_mPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_mPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_mPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mPrint.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mPrint.Location = New System.Drawing.Point(170, 0)
        Me.btn_mPrint.Name = "btn_mPrint"
        Me.btn_mPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mPrint.Size = New System.Drawing.Size(75, 69)
        Me.btn_mPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mPrint.Symbol = ChrW(&HF02F)
        Me.btn_mPrint.SymbolSize = 12.0!
        Me.btn_mPrint.TabIndex = 122
        Me.btn_mPrint.Text = "출력"
        '
        'btn_mExcel
        '
        Me.btn_mExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_mExcel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_mExcel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExcel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExcel.Location = New System.Drawing.Point(245, 0)
        Me.btn_mExcel.Name = "btn_mExcel"
        Me.btn_mExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExcel.Size = New System.Drawing.Size(75, 69)
        Me.btn_mExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mExcel.Symbol = ChrW(&HF00A)
        Me.btn_mExcel.SymbolSize = 12.0!
        Me.btn_mExcel.TabIndex = 121
        Me.btn_mExcel.Text = "엑셀"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn_mExit.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExit.Location = New System.Drawing.Point(320, 0)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 69)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 12.0!
        Me.btn_mExit.TabIndex = 120
        Me.btn_mExit.Text = "종료"
        '
        'spr_StayingOver
        '
        Me.spr_StayingOver.AccessibleDescription = "spr_StayingOver, Sheet1, Row 0, Column 0, "
        Me.spr_StayingOver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_StayingOver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_StayingOver.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_StayingOver.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_StayingOver.HorizontalScrollBar.Name = ""
        Me.spr_StayingOver.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_StayingOver.Location = New System.Drawing.Point(0, 69)
        Me.spr_StayingOver.Name = "spr_StayingOver"
        Me.spr_StayingOver.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_StayingOver_Sheet1})
        Me.spr_StayingOver.Size = New System.Drawing.Size(1280, 840)
        Me.spr_StayingOver.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_StayingOver.TabIndex = 109
        Me.spr_StayingOver.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_StayingOver.VerticalScrollBar.Name = ""
        Me.spr_StayingOver.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        '
        'spr_StayingOver_Sheet1
        '
        Me.spr_StayingOver_Sheet1.Reset()
        Me.spr_StayingOver_Sheet1.SheetName = "Sheet1"
        '	Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_StayingOver_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_StayingOver_Sheet1.ColumnCount = 15
        Me.spr_StayingOver_Sheet1.RowCount = 50
        Me.spr_StayingOver_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_StayingOver_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "수진자명"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "성"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "나이"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "유형"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "진"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "입원일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "병실"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "외출" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "외박"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "상태"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "외출/외박 시작일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "외출/외박 귀원일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "소요시간"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "사유"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "Auto"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_StayingOver_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.spr_StayingOver_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Width = 78.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_StayingOver_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Label = "수진자명"
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Tag = "수진자명"
        Me.spr_StayingOver_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Width = 77.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr_StayingOver_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Label = "성"
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Tag = "성"
        Me.spr_StayingOver_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Width = 28.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.spr_StayingOver_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Label = "나이"
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Tag = "나이"
        Me.spr_StayingOver_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Width = 38.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Label = "유형"
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Tag = "유형"
        Me.spr_StayingOver_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Width = 40.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Label = "진"
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Tag = "진"
        Me.spr_StayingOver_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Width = 26.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.spr_StayingOver_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Label = "입원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Tag = "입원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Width = 100.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(7).CellType = TextCellType6
        Me.spr_StayingOver_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Label = "병실"
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Tag = "병실"
        Me.spr_StayingOver_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Width = 88.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(8).CellType = TextCellType7
        Me.spr_StayingOver_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Label = "외출" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "외박"
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Tag = "외출외박"
        Me.spr_StayingOver_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Width = 51.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(9).CellType = TextCellType8
        Me.spr_StayingOver_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(9).Label = "상태"
        Me.spr_StayingOver_Sheet1.Columns.Get(9).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(9).Tag = "상태"
        Me.spr_StayingOver_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(9).Width = 38.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(10).CellType = TextCellType9
        Me.spr_StayingOver_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(10).Label = "외출/외박 시작일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(10).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(10).Tag = "외출/외박시작일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(10).Width = 131.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(11).CellType = TextCellType10
        Me.spr_StayingOver_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(11).Label = "외출/외박 귀원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(11).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(11).Tag = "외출/외박귀원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(11).Width = 131.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(12).CellType = TextCellType11
        Me.spr_StayingOver_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(12).Label = "소요시간"
        Me.spr_StayingOver_Sheet1.Columns.Get(12).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(12).Tag = "소요시간"
        Me.spr_StayingOver_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(12).Width = 72.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.spr_StayingOver_Sheet1.Columns.Get(13).CellType = TextCellType12
        Me.spr_StayingOver_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_StayingOver_Sheet1.Columns.Get(13).Label = "사유"
        Me.spr_StayingOver_Sheet1.Columns.Get(13).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(13).Tag = "사유"
        Me.spr_StayingOver_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(13).Width = 315.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(14).CellType = TextCellType13
        Me.spr_StayingOver_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(14).Label = "Auto"
        Me.spr_StayingOver_Sheet1.Columns.Get(14).Tag = "Auto"
        Me.spr_StayingOver_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_StayingOver_Sheet1.Columns.Get(14).Visible = False
        Me.spr_StayingOver_Sheet1.Columns.Get(14).Width = 42.0!
        Me.spr_StayingOver_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_StayingOver_Sheet1.Protect = True
        Me.spr_StayingOver_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_StayingOver_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_StayingOver_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.btn_mSearch)
        Me.PanelControl1.Controls.Add(Me.btn_mCancel)
        Me.PanelControl1.Controls.Add(Me.btn_mPrint)
        Me.PanelControl1.Controls.Add(Me.btn_mExcel)
        Me.PanelControl1.Controls.Add(Me.btn_mExit)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(885, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(395, 69)
        Me.PanelControl1.TabIndex = 127
        '
        'frmStayingOverList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 930)
        Me.Controls.Add(Me.spr_StayingOver)
        Me.Controls.Add(Me.Bar2)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1280, 930)
        Me.Name = "frmStayingOverList"
        Me.Text = "외출/외박 리스트"
        CType(Me.Bar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pnlTopLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTopLeft.ResumeLayout(False)
        Me.pnlTopLeft.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.dt_eYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_sYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_StayingOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_StayingOver_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bar2 As DevComponents.DotNetBar.Bar
    Friend WithEvents lab_information As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBarItem1 As DevComponents.DotNetBar.ProgressBarItem
    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents spr_StayingOver As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_StayingOver_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lab_saup As DevComponents.DotNetBar.LabelX
    Friend WithEvents com_saup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents com_bydong As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dt_sYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_eYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents rb_sort3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_sort1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_sort2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbYuhyung As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents pnlTopLeft As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
End Class
