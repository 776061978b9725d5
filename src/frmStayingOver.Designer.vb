<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStayingOver
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStayingOver))
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.Flyout1 = New DevComponents.DotNetBar.Controls.Flyout(Me.components)
        Me.epanReturn = New DevComponents.DotNetBar.ExpandablePanel()
        Me.chk퇴원 = New DevExpress.XtraEditors.CheckEdit()
        Me.chk귀원 = New DevExpress.XtraEditors.CheckEdit()
        Me.btnRReset = New DevComponents.DotNetBar.ButtonX()
        Me.lblTitle3 = New DevComponents.DotNetBar.LabelX()
        Me.dt_RTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_RYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.epanPInfo = New DevComponents.DotNetBar.ExpandablePanel()
        Me.lblTitle1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txt_bySill = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_chart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_suName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_age = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dt_ibYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.spr_StayingOver = New FarPoint.Win.Spread.FpSpread()
        Me.spr_StayingOver_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mPrint = New DevComponents.DotNetBar.ButtonX()
        Me.dt_Lymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_Fymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.epanStayOver = New DevComponents.DotNetBar.ExpandablePanel()
        Me.btn_Seek = New DevComponents.DotNetBar.ButtonX()
        Me.btn_SoAdd = New DevComponents.DotNetBar.ButtonX()
        Me.lblTitle2 = New DevComponents.DotNetBar.LabelX()
        Me.btn_GuardSign_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.btn_GuardSign = New DevComponents.DotNetBar.ButtonX()
        Me.btn_PatSign_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.btn_PatSign = New DevComponents.DotNetBar.ButtonX()
        Me.com_Stel = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_Htel = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_Relation = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_GuardianName = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.dt_STime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txt_Reason = New System.Windows.Forms.RichTextBox()
        Me.pic_GuardSign = New System.Windows.Forms.PictureBox()
        Me.pic_PatSign = New System.Windows.Forms.PictureBox()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.chk_Stayout = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Goout = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dt_ETime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_EYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_SYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txt_StayingsuName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.epanDamdang = New DevComponents.DotNetBar.ExpandablePanel()
        Me.btnCallDocSign = New DevComponents.DotNetBar.ButtonX()
        Me.btnChargeImgLoad = New DevComponents.DotNetBar.ButtonX()
        Me.btnNurseImgLoad = New DevComponents.DotNetBar.ButtonX()
        Me.btnDoctorImgLoad = New DevComponents.DotNetBar.ButtonX()
        Me.lblTitle4 = New DevComponents.DotNetBar.LabelX()
        Me.btn_ChargeSign_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.btn_ChargeSign = New DevComponents.DotNetBar.ButtonX()
        Me.pic_ChargeSign = New System.Windows.Forms.PictureBox()
        Me.btn_NurseSign_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.btn_NurseSign = New DevComponents.DotNetBar.ButtonX()
        Me.btn_DoctorSign_Reset = New DevComponents.DotNetBar.ButtonX()
        Me.btn_DoctorSign = New DevComponents.DotNetBar.ButtonX()
        Me.pic_NurseSign = New System.Windows.Forms.PictureBox()
        Me.pic_DoctorSign = New System.Windows.Forms.PictureBox()
        Me.txt_Charge = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Nurse = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.com_Doctor = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnNsUserSign = New DevExpress.XtraEditors.SimpleButton()
        Me.btnChargeUserSign = New DevExpress.XtraEditors.SimpleButton()
        Me.epanReturn.SuspendLayout()
        CType(Me.chk퇴원.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk귀원.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_RTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_RYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epanPInfo.SuspendLayout()
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr_StayingOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_StayingOver_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.dt_Lymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_Fymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        Me.epanStayOver.SuspendLayout()
        CType(Me.dt_STime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_GuardSign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_PatSign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_ETime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_EYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_SYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.epanDamdang.SuspendLayout()
        CType(Me.pic_ChargeSign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_NurseSign, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_DoctorSign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.DarkSlateGray
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Blue
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer)))
        '
        'Flyout1
        '
        Me.Flyout1.DropShadow = False
        Me.Flyout1.Parent = Me
        '
        'epanReturn
        '
        Me.epanReturn.CanvasColor = System.Drawing.SystemColors.Control
        Me.epanReturn.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.epanReturn.Controls.Add(Me.chk퇴원)
        Me.epanReturn.Controls.Add(Me.chk귀원)
        Me.epanReturn.Controls.Add(Me.btnRReset)
        Me.epanReturn.Controls.Add(Me.lblTitle3)
        Me.epanReturn.Controls.Add(Me.dt_RTime)
        Me.epanReturn.Controls.Add(Me.dt_RYmd)
        Me.epanReturn.DisabledBackColor = System.Drawing.Color.Empty
        Me.epanReturn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.epanReturn.ExpandButtonVisible = False
        Me.epanReturn.HideControlsWhenCollapsed = True
        Me.epanReturn.Location = New System.Drawing.Point(0, 412)
        Me.epanReturn.Name = "epanReturn"
        Me.epanReturn.Size = New System.Drawing.Size(606, 67)
        '
        '
        '
        Me.epanReturn.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.epanReturn.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanReturn.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanReturn.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.epanReturn.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.epanReturn.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.epanReturn.Style.GradientAngle = 90
        Me.epanReturn.TabIndex = 11
        Me.epanReturn.Text = " "
        Me.epanReturn.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.epanReturn.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanReturn.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanReturn.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.epanReturn.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.epanReturn.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.epanReturn.TitleStyle.GradientAngle = 90
        Me.epanReturn.TitleText = " "
        '
        'chk퇴원
        '
        Me.chk퇴원.Location = New System.Drawing.Point(52, 45)
        Me.chk퇴원.Name = "chk퇴원"
        Me.chk퇴원.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk퇴원.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chk퇴원.Properties.Appearance.Options.UseFont = True
        Me.chk퇴원.Properties.Appearance.Options.UseForeColor = True
        Me.chk퇴원.Properties.AutoWidth = True
        Me.chk퇴원.Properties.Caption = "퇴원"
        Me.chk퇴원.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
        Me.chk퇴원.Properties.RadioGroupIndex = 0
        Me.chk퇴원.Size = New System.Drawing.Size(49, 20)
        Me.chk퇴원.TabIndex = 203
        Me.chk퇴원.TabStop = False
        '
        'chk귀원
        '
        Me.chk귀원.EditValue = True
        Me.chk귀원.Location = New System.Drawing.Point(52, 28)
        Me.chk귀원.Name = "chk귀원"
        Me.chk귀원.Properties.Appearance.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.chk귀원.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chk귀원.Properties.Appearance.Options.UseFont = True
        Me.chk귀원.Properties.Appearance.Options.UseForeColor = True
        Me.chk귀원.Properties.AutoWidth = True
        Me.chk귀원.Properties.Caption = "귀원"
        Me.chk귀원.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
        Me.chk귀원.Properties.RadioGroupIndex = 0
        Me.chk귀원.Size = New System.Drawing.Size(49, 20)
        Me.chk귀원.TabIndex = 202
        '
        'btnRReset
        '
        Me.btnRReset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnRReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRReset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnRReset.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnRReset.Location = New System.Drawing.Point(403, 32)
        Me.btnRReset.Name = "btnRReset"
        Me.btnRReset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnRReset.Size = New System.Drawing.Size(79, 27)
        Me.btnRReset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnRReset.Symbol = ChrW(&HF00D)
        Me.btnRReset.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btnRReset.SymbolSize = 15.0!
        Me.btnRReset.TabIndex = 201
        Me.btnRReset.Text = "초기화"
        '
        'lblTitle3
        '
        Me.lblTitle3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitle3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitle3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle3.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(140, 16)
        Me.lblTitle3.Symbol = ChrW(&HF009)
        Me.lblTitle3.SymbolColor = System.Drawing.Color.Blue
        Me.lblTitle3.SymbolSize = 14.0!
        Me.lblTitle3.TabIndex = 200
        Me.lblTitle3.Text = "귀원등록"
        '
        'dt_RTime
        '
        Me.dt_RTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_RTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_RTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_RTime.CustomFormat = "HH:mm:ss"
        Me.dt_RTime.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.TimeSelector
        Me.dt_RTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dt_RTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_RTime.IsPopupCalendarOpen = False
        Me.dt_RTime.Location = New System.Drawing.Point(297, 36)
        '
        '
        '
        Me.dt_RTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_RTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_RTime.MonthCalendar.ClearButtonVisible = True
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_RTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_RTime.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_RTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_RTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_RTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_RTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_RTime.MonthCalendar.TodayButtonVisible = True
        Me.dt_RTime.MonthCalendar.Visible = False
        Me.dt_RTime.Name = "dt_RTime"
        Me.dt_RTime.ShowUpDown = True
        Me.dt_RTime.Size = New System.Drawing.Size(98, 21)
        Me.dt_RTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_RTime.TabIndex = 13
        Me.dt_RTime.Value = New Date(2018, 5, 28, 18, 50, 0, 0)
        '
        'dt_RYmd
        '
        Me.dt_RYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_RYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_RYmd.ButtonCustom.Text = "Today"
        Me.dt_RYmd.ButtonCustom.Visible = True
        '
        '
        '
        Me.dt_RYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_RYmd.ButtonDropDown.Visible = True
        Me.dt_RYmd.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.dt_RYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_RYmd.IsPopupCalendarOpen = False
        Me.dt_RYmd.Location = New System.Drawing.Point(114, 36)
        Me.dt_RYmd.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_RYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_RYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_RYmd.MonthCalendar.ClearButtonVisible = True
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_RYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_RYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_RYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_RYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_RYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_RYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_RYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_RYmd.Name = "dt_RYmd"
        Me.dt_RYmd.Size = New System.Drawing.Size(181, 21)
        Me.dt_RYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_RYmd.TabIndex = 13
        '
        'epanPInfo
        '
        Me.epanPInfo.CanvasColor = System.Drawing.SystemColors.Control
        Me.epanPInfo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.epanPInfo.Controls.Add(Me.lblTitle1)
        Me.epanPInfo.Controls.Add(Me.LabelX5)
        Me.epanPInfo.Controls.Add(Me.LabelX2)
        Me.epanPInfo.Controls.Add(Me.LabelX4)
        Me.epanPInfo.Controls.Add(Me.LabelX3)
        Me.epanPInfo.Controls.Add(Me.LabelX1)
        Me.epanPInfo.Controls.Add(Me.txt_bySill)
        Me.epanPInfo.Controls.Add(Me.txt_chart)
        Me.epanPInfo.Controls.Add(Me.txt_suName)
        Me.epanPInfo.Controls.Add(Me.txt_age)
        Me.epanPInfo.Controls.Add(Me.dt_ibYmd)
        Me.epanPInfo.DisabledBackColor = System.Drawing.Color.Empty
        Me.epanPInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.epanPInfo.ExpandButtonVisible = False
        Me.epanPInfo.HideControlsWhenCollapsed = True
        Me.epanPInfo.Location = New System.Drawing.Point(0, 0)
        Me.epanPInfo.Name = "epanPInfo"
        Me.epanPInfo.Size = New System.Drawing.Size(606, 84)
        '
        '
        '
        Me.epanPInfo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.epanPInfo.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanPInfo.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanPInfo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.epanPInfo.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.epanPInfo.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.epanPInfo.Style.GradientAngle = 90
        Me.epanPInfo.TabIndex = 3
        Me.epanPInfo.Text = " "
        Me.epanPInfo.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.epanPInfo.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanPInfo.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanPInfo.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.epanPInfo.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.epanPInfo.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.epanPInfo.TitleStyle.GradientAngle = 90
        Me.epanPInfo.TitleText = " "
        '
        'lblTitle1
        '
        Me.lblTitle1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitle1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitle1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle1.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(140, 16)
        Me.lblTitle1.Symbol = ChrW(&HF009)
        Me.lblTitle1.SymbolColor = System.Drawing.Color.Blue
        Me.lblTitle1.SymbolSize = 14.0!
        Me.lblTitle1.TabIndex = 199
        Me.lblTitle1.Text = "환자정보"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(446, 31)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 21)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 58
        Me.LabelX5.Text = "성/나이"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(5, 54)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(71, 21)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 58
        Me.LabelX2.Text = "입원일자"
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(224, 54)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 21)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 58
        Me.LabelX4.Text = "병      실"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(224, 30)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(71, 21)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 58
        Me.LabelX3.Text = "수진자명"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(5, 30)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(71, 21)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 58
        Me.LabelX1.Text = "차트번호"
        '
        'txt_bySill
        '
        '
        '
        '
        Me.txt_bySill.Border.Class = "TextBoxBorder"
        Me.txt_bySill.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_bySill.Enabled = False
        Me.txt_bySill.Location = New System.Drawing.Point(296, 54)
        Me.txt_bySill.Name = "txt_bySill"
        Me.txt_bySill.PreventEnterBeep = True
        Me.txt_bySill.Size = New System.Drawing.Size(100, 21)
        Me.txt_bySill.TabIndex = 5
        Me.txt_bySill.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_chart
        '
        '
        '
        '
        Me.txt_chart.Border.Class = "TextBoxBorder"
        Me.txt_chart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_chart.Location = New System.Drawing.Point(77, 30)
        Me.txt_chart.Name = "txt_chart"
        Me.txt_chart.PreventEnterBeep = True
        Me.txt_chart.Size = New System.Drawing.Size(91, 21)
        Me.txt_chart.TabIndex = 1
        Me.txt_chart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_chart.WordWrap = False
        '
        'txt_suName
        '
        '
        '
        '
        Me.txt_suName.Border.Class = "TextBoxBorder"
        Me.txt_suName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_suName.Location = New System.Drawing.Point(296, 30)
        Me.txt_suName.Name = "txt_suName"
        Me.txt_suName.PreventEnterBeep = True
        Me.txt_suName.Size = New System.Drawing.Size(81, 21)
        Me.txt_suName.TabIndex = 2
        Me.txt_suName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_suName.WordWrap = False
        '
        'txt_age
        '
        '
        '
        '
        Me.txt_age.Border.Class = "TextBoxBorder"
        Me.txt_age.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_age.Enabled = False
        Me.txt_age.Location = New System.Drawing.Point(518, 30)
        Me.txt_age.Name = "txt_age"
        Me.txt_age.PreventEnterBeep = True
        Me.txt_age.Size = New System.Drawing.Size(58, 21)
        Me.txt_age.TabIndex = 3
        Me.txt_age.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dt_ibYmd
        '
        Me.dt_ibYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_ibYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_ibYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_ibYmd.ButtonDropDown.Visible = True
        Me.dt_ibYmd.Enabled = False
        Me.dt_ibYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_ibYmd.IsPopupCalendarOpen = False
        Me.dt_ibYmd.Location = New System.Drawing.Point(77, 54)
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_ibYmd.MonthCalendar.ClearButtonVisible = True
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_ibYmd.Name = "dt_ibYmd"
        Me.dt_ibYmd.Size = New System.Drawing.Size(116, 21)
        Me.dt_ibYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_ibYmd.TabIndex = 4
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.spr_StayingOver)
        Me.PanelEx1.Controls.Add(Me.PanelEx3)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Location = New System.Drawing.Point(0, 50)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(534, 684)
        '
        '
        '
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 52
        Me.PanelEx1.Text = "PanelEx1"
        '
        'spr_StayingOver
        '
        Me.spr_StayingOver.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.spr_StayingOver.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_StayingOver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_StayingOver.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_StayingOver.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_StayingOver.HorizontalScrollBar.Name = ""
        Me.spr_StayingOver.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_StayingOver.Location = New System.Drawing.Point(0, 34)
        Me.spr_StayingOver.Name = "spr_StayingOver"
        Me.spr_StayingOver.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_StayingOver_Sheet1})
        Me.spr_StayingOver.Size = New System.Drawing.Size(534, 650)
        Me.spr_StayingOver.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_StayingOver.TabIndex = 44
        '
        'spr_StayingOver_Sheet1
        '
        Me.spr_StayingOver_Sheet1.Reset()
        Me.spr_StayingOver_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_StayingOver_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_StayingOver_Sheet1.ColumnCount = 9
        Me.spr_StayingOver_Sheet1.RowCount = 0
        Me.spr_StayingOver_Sheet1.ActiveColumnIndex = -1
        Me.spr_StayingOver_Sheet1.ActiveRowIndex = -1
        Me.spr_StayingOver_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_StayingOver_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "입원일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "병실"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "외출" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "외박"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "상태"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "외출/외박 시작일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외출/외박 귀원일자"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "소요시간"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "사유"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Auto"
        Me.spr_StayingOver_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ColumnHeader.Rows.Get(0).Height = 33.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_StayingOver_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Label = "입원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(0).Width = 81.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Label = "병실"
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(1).Width = 81.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr_StayingOver_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Label = "외출" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "외박"
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(2).Width = 31.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.spr_StayingOver_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Label = "상태"
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.spr_StayingOver_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Label = "외출/외박 시작일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(4).Width = 131.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.spr_StayingOver_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Label = "외출/외박 귀원일자"
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(5).Width = 131.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.spr_StayingOver_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Label = "소요시간"
        Me.spr_StayingOver_Sheet1.Columns.Get(6).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Label = "사유"
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(7).Width = 285.0!
        Me.spr_StayingOver_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Label = "Auto"
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Locked = True
        Me.spr_StayingOver_Sheet1.Columns.Get(8).Visible = False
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
        Me.spr_StayingOver_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_StayingOver_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_StayingOver_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_StayingOver_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_StayingOver_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_StayingOver_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx3.Controls.Add(Me.btn_mSearch)
        Me.PanelEx3.Controls.Add(Me.btn_mExcel)
        Me.PanelEx3.Controls.Add(Me.btn_mPrint)
        Me.PanelEx3.Controls.Add(Me.dt_Lymd)
        Me.PanelEx3.Controls.Add(Me.dt_Fymd)
        Me.PanelEx3.Controls.Add(Me.LabelX17)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(534, 34)
        '
        '
        '
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 34
        '
        'btn_mSearch
        '
        Me.btn_mSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSearch.Location = New System.Drawing.Point(333, 3)
        Me.btn_mSearch.Name = "btn_mSearch"
        Me.btn_mSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mSearch.Size = New System.Drawing.Size(63, 26)
        Me.btn_mSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mSearch.Symbol = ChrW(&HF002)
        Me.btn_mSearch.SymbolColor = System.Drawing.Color.DodgerBlue
        Me.btn_mSearch.SymbolSize = 13.0!
        Me.btn_mSearch.TabIndex = 111
        Me.btn_mSearch.Text = "조회"
        Me.btn_mSearch.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btn_mExcel
        '
        Me.btn_mExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExcel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExcel.Location = New System.Drawing.Point(465, 3)
        Me.btn_mExcel.Name = "btn_mExcel"
        Me.btn_mExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mExcel.Size = New System.Drawing.Size(65, 26)
        Me.btn_mExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mExcel.Symbol = ChrW(&HF00A)
        Me.btn_mExcel.SymbolSize = 13.0!
        Me.btn_mExcel.TabIndex = 112
        Me.btn_mExcel.Text = "엑셀"
        '
        'btn_mPrint
        '
        Me.btn_mPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mPrint.Location = New System.Drawing.Point(398, 3)
        Me.btn_mPrint.Name = "btn_mPrint"
        Me.btn_mPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mPrint.Size = New System.Drawing.Size(65, 26)
        Me.btn_mPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mPrint.Symbol = ChrW(&HF02F)
        Me.btn_mPrint.SymbolSize = 13.0!
        Me.btn_mPrint.TabIndex = 113
        Me.btn_mPrint.Text = "출력"
        '
        'dt_Lymd
        '
        Me.dt_Lymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Lymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Lymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Lymd.ButtonDropDown.Visible = True
        Me.dt_Lymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_Lymd.IsPopupCalendarOpen = False
        Me.dt_Lymd.Location = New System.Drawing.Point(192, 6)
        '
        '
        '
        Me.dt_Lymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Lymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Lymd.MonthCalendar.ClearButtonVisible = True
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Lymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Lymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Lymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Lymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Lymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Lymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Lymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Lymd.Name = "dt_Lymd"
        Me.dt_Lymd.Size = New System.Drawing.Size(111, 21)
        Me.dt_Lymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_Lymd.TabIndex = 0
        '
        'dt_Fymd
        '
        Me.dt_Fymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Fymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Fymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Fymd.ButtonDropDown.Visible = True
        Me.dt_Fymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_Fymd.IsPopupCalendarOpen = False
        Me.dt_Fymd.Location = New System.Drawing.Point(79, 6)
        '
        '
        '
        Me.dt_Fymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Fymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Fymd.MonthCalendar.ClearButtonVisible = True
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Fymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Fymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Fymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Fymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Fymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Fymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Fymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Fymd.Name = "dt_Fymd"
        Me.dt_Fymd.Size = New System.Drawing.Size(111, 21)
        Me.dt_Fymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_Fymd.TabIndex = 0
        '
        'LabelX17
        '
        Me.LabelX17.AutoSize = True
        '
        '
        '
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.FontBold = True
        Me.LabelX17.ForeColor = System.Drawing.Color.Black
        Me.LabelX17.Location = New System.Drawing.Point(5, 7)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(79, 18)
        Me.LabelX17.Symbol = ChrW(&HF0DA)
        Me.LabelX17.SymbolSize = 10.0!
        Me.LabelX17.TabIndex = 100
        Me.LabelX17.Text = "조회기간"
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx4.Controls.Add(Me.epanReturn)
        Me.PanelEx4.Controls.Add(Me.epanStayOver)
        Me.PanelEx4.Controls.Add(Me.epanPInfo)
        Me.PanelEx4.Controls.Add(Me.epanDamdang)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(534, 50)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(606, 684)
        '
        '
        '
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 53
        '
        'epanStayOver
        '
        Me.epanStayOver.CanvasColor = System.Drawing.SystemColors.Control
        Me.epanStayOver.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.epanStayOver.Controls.Add(Me.btn_Seek)
        Me.epanStayOver.Controls.Add(Me.btn_SoAdd)
        Me.epanStayOver.Controls.Add(Me.lblTitle2)
        Me.epanStayOver.Controls.Add(Me.btn_GuardSign_Reset)
        Me.epanStayOver.Controls.Add(Me.btn_GuardSign)
        Me.epanStayOver.Controls.Add(Me.btn_PatSign_Reset)
        Me.epanStayOver.Controls.Add(Me.btn_PatSign)
        Me.epanStayOver.Controls.Add(Me.com_Stel)
        Me.epanStayOver.Controls.Add(Me.com_Htel)
        Me.epanStayOver.Controls.Add(Me.com_Relation)
        Me.epanStayOver.Controls.Add(Me.com_GuardianName)
        Me.epanStayOver.Controls.Add(Me.LabelX16)
        Me.epanStayOver.Controls.Add(Me.dt_STime)
        Me.epanStayOver.Controls.Add(Me.txt_Reason)
        Me.epanStayOver.Controls.Add(Me.pic_GuardSign)
        Me.epanStayOver.Controls.Add(Me.pic_PatSign)
        Me.epanStayOver.Controls.Add(Me.LabelX11)
        Me.epanStayOver.Controls.Add(Me.LabelX10)
        Me.epanStayOver.Controls.Add(Me.LabelX9)
        Me.epanStayOver.Controls.Add(Me.LabelX8)
        Me.epanStayOver.Controls.Add(Me.LabelX7)
        Me.epanStayOver.Controls.Add(Me.LabelX13)
        Me.epanStayOver.Controls.Add(Me.LabelX12)
        Me.epanStayOver.Controls.Add(Me.LabelX6)
        Me.epanStayOver.Controls.Add(Me.chk_Stayout)
        Me.epanStayOver.Controls.Add(Me.chk_Goout)
        Me.epanStayOver.Controls.Add(Me.dt_ETime)
        Me.epanStayOver.Controls.Add(Me.dt_EYmd)
        Me.epanStayOver.Controls.Add(Me.dt_SYmd)
        Me.epanStayOver.Controls.Add(Me.txt_StayingsuName)
        Me.epanStayOver.DisabledBackColor = System.Drawing.Color.Empty
        Me.epanStayOver.Dock = System.Windows.Forms.DockStyle.Top
        Me.epanStayOver.ExpandButtonVisible = False
        Me.epanStayOver.HideControlsWhenCollapsed = True
        Me.epanStayOver.Location = New System.Drawing.Point(0, 84)
        Me.epanStayOver.Name = "epanStayOver"
        Me.epanStayOver.Size = New System.Drawing.Size(606, 328)
        '
        '
        '
        Me.epanStayOver.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.epanStayOver.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanStayOver.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanStayOver.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.epanStayOver.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.epanStayOver.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.epanStayOver.Style.GradientAngle = 90
        Me.epanStayOver.TabIndex = 24
        Me.epanStayOver.Text = " "
        Me.epanStayOver.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.epanStayOver.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanStayOver.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanStayOver.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.epanStayOver.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.epanStayOver.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.epanStayOver.TitleStyle.GradientAngle = 90
        Me.epanStayOver.TitleText = " "
        '
        'btn_Seek
        '
        Me.btn_Seek.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Seek.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Seek.Location = New System.Drawing.Point(42, 292)
        Me.btn_Seek.Name = "btn_Seek"
        Me.btn_Seek.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_Seek.Size = New System.Drawing.Size(58, 21)
        Me.btn_Seek.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_Seek.Symbol = ChrW(&HF002)
        Me.btn_Seek.SymbolColor = System.Drawing.Color.Navy
        Me.btn_Seek.SymbolSize = 13.0!
        Me.btn_Seek.TabIndex = 202
        Me.btn_Seek.Text = "조회"
        Me.btn_Seek.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'btn_SoAdd
        '
        Me.btn_SoAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_SoAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_SoAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_SoAdd.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_SoAdd.Location = New System.Drawing.Point(42, 268)
        Me.btn_SoAdd.Name = "btn_SoAdd"
        Me.btn_SoAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_SoAdd.Size = New System.Drawing.Size(58, 21)
        Me.btn_SoAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_SoAdd.Symbol = ChrW(&HF040)
        Me.btn_SoAdd.SymbolColor = System.Drawing.Color.Navy
        Me.btn_SoAdd.SymbolSize = 13.0!
        Me.btn_SoAdd.TabIndex = 201
        Me.btn_SoAdd.Text = "등록"
        Me.btn_SoAdd.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        '
        'lblTitle2
        '
        Me.lblTitle2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitle2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitle2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle2.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(140, 16)
        Me.lblTitle2.Symbol = ChrW(&HF009)
        Me.lblTitle2.SymbolColor = System.Drawing.Color.Blue
        Me.lblTitle2.SymbolSize = 14.0!
        Me.lblTitle2.TabIndex = 200
        Me.lblTitle2.Text = "외출/외박등록"
        '
        'btn_GuardSign_Reset
        '
        Me.btn_GuardSign_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_GuardSign_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_GuardSign_Reset.Location = New System.Drawing.Point(317, 163)
        Me.btn_GuardSign_Reset.Name = "btn_GuardSign_Reset"
        Me.btn_GuardSign_Reset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_GuardSign_Reset.Size = New System.Drawing.Size(25, 24)
        Me.btn_GuardSign_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_GuardSign_Reset.Symbol = ChrW(&HF01E)
        Me.btn_GuardSign_Reset.SymbolColor = System.Drawing.Color.MediumVioletRed
        Me.btn_GuardSign_Reset.SymbolSize = 13.0!
        Me.btn_GuardSign_Reset.TabIndex = 98
        '
        'btn_GuardSign
        '
        Me.btn_GuardSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_GuardSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_GuardSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_GuardSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_GuardSign.Location = New System.Drawing.Point(317, 137)
        Me.btn_GuardSign.Name = "btn_GuardSign"
        Me.btn_GuardSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_GuardSign.Size = New System.Drawing.Size(25, 24)
        Me.btn_GuardSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_GuardSign.Symbol = ChrW(&HF044)
        Me.btn_GuardSign.SymbolColor = System.Drawing.Color.Navy
        Me.btn_GuardSign.SymbolSize = 13.0!
        Me.btn_GuardSign.TabIndex = 97
        '
        'btn_PatSign_Reset
        '
        Me.btn_PatSign_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_PatSign_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_PatSign_Reset.Location = New System.Drawing.Point(317, 108)
        Me.btn_PatSign_Reset.Name = "btn_PatSign_Reset"
        Me.btn_PatSign_Reset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_PatSign_Reset.Size = New System.Drawing.Size(25, 24)
        Me.btn_PatSign_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_PatSign_Reset.Symbol = ChrW(&HF01E)
        Me.btn_PatSign_Reset.SymbolColor = System.Drawing.Color.MediumVioletRed
        Me.btn_PatSign_Reset.SymbolSize = 13.0!
        Me.btn_PatSign_Reset.TabIndex = 96
        '
        'btn_PatSign
        '
        Me.btn_PatSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_PatSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_PatSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_PatSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_PatSign.Location = New System.Drawing.Point(317, 82)
        Me.btn_PatSign.Name = "btn_PatSign"
        Me.btn_PatSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_PatSign.Size = New System.Drawing.Size(25, 24)
        Me.btn_PatSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_PatSign.Symbol = ChrW(&HF044)
        Me.btn_PatSign.SymbolColor = System.Drawing.Color.Navy
        Me.btn_PatSign.SymbolSize = 13.0!
        Me.btn_PatSign.TabIndex = 95
        '
        'com_Stel
        '
        Me.com_Stel.DisplayMember = "Text"
        Me.com_Stel.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Stel.FormattingEnabled = True
        Me.com_Stel.ItemHeight = 16
        Me.com_Stel.Location = New System.Drawing.Point(114, 218)
        Me.com_Stel.Name = "com_Stel"
        Me.com_Stel.Size = New System.Drawing.Size(142, 22)
        Me.com_Stel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_Stel.TabIndex = 94
        '
        'com_Htel
        '
        Me.com_Htel.DisplayMember = "Text"
        Me.com_Htel.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Htel.FormattingEnabled = True
        Me.com_Htel.ItemHeight = 16
        Me.com_Htel.Location = New System.Drawing.Point(114, 191)
        Me.com_Htel.Name = "com_Htel"
        Me.com_Htel.Size = New System.Drawing.Size(142, 22)
        Me.com_Htel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_Htel.TabIndex = 94
        '
        'com_Relation
        '
        Me.com_Relation.DisplayMember = "Text"
        Me.com_Relation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Relation.FormattingEnabled = True
        Me.com_Relation.ItemHeight = 16
        Me.com_Relation.Location = New System.Drawing.Point(114, 164)
        Me.com_Relation.Name = "com_Relation"
        Me.com_Relation.Size = New System.Drawing.Size(105, 22)
        Me.com_Relation.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_Relation.TabIndex = 94
        '
        'com_GuardianName
        '
        Me.com_GuardianName.DisplayMember = "Text"
        Me.com_GuardianName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_GuardianName.FormattingEnabled = True
        Me.com_GuardianName.ItemHeight = 16
        Me.com_GuardianName.Location = New System.Drawing.Point(114, 137)
        Me.com_GuardianName.Name = "com_GuardianName"
        Me.com_GuardianName.Size = New System.Drawing.Size(115, 22)
        Me.com_GuardianName.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_GuardianName.TabIndex = 94
        '
        'LabelX16
        '
        Me.LabelX16.AutoSize = True
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.FontBold = True
        Me.LabelX16.ForeColor = System.Drawing.Color.Black
        Me.LabelX16.Location = New System.Drawing.Point(335, 57)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(17, 16)
        Me.LabelX16.TabIndex = 93
        Me.LabelX16.Text = "~"
        '
        'dt_STime
        '
        Me.dt_STime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_STime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_STime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_STime.CustomFormat = "HH:mm:ss"
        Me.dt_STime.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.TimeSelector
        Me.dt_STime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dt_STime.IsPopupCalendarOpen = False
        Me.dt_STime.Location = New System.Drawing.Point(230, 55)
        '
        '
        '
        Me.dt_STime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_STime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_STime.MonthCalendar.ClearButtonVisible = True
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_STime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_STime.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_STime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_STime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_STime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_STime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_STime.MonthCalendar.TodayButtonVisible = True
        Me.dt_STime.MonthCalendar.Visible = False
        Me.dt_STime.Name = "dt_STime"
        Me.dt_STime.ShowUpDown = True
        Me.dt_STime.Size = New System.Drawing.Size(101, 21)
        Me.dt_STime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_STime.TabIndex = 4
        Me.dt_STime.Value = New Date(2017, 8, 24, 11, 4, 12, 0)
        '
        'txt_Reason
        '
        Me.txt_Reason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Reason.Location = New System.Drawing.Point(114, 245)
        Me.txt_Reason.Name = "txt_Reason"
        Me.txt_Reason.Size = New System.Drawing.Size(471, 76)
        Me.txt_Reason.TabIndex = 12
        Me.txt_Reason.Text = ""
        '
        'pic_GuardSign
        '
        Me.pic_GuardSign.BackColor = System.Drawing.Color.White
        Me.pic_GuardSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_GuardSign.Location = New System.Drawing.Point(256, 137)
        Me.pic_GuardSign.Name = "pic_GuardSign"
        Me.pic_GuardSign.Size = New System.Drawing.Size(55, 50)
        Me.pic_GuardSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_GuardSign.TabIndex = 83
        Me.pic_GuardSign.TabStop = False
        '
        'pic_PatSign
        '
        Me.pic_PatSign.BackColor = System.Drawing.Color.White
        Me.pic_PatSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_PatSign.Location = New System.Drawing.Point(256, 82)
        Me.pic_PatSign.Name = "pic_PatSign"
        Me.pic_PatSign.Size = New System.Drawing.Size(55, 50)
        Me.pic_PatSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_PatSign.TabIndex = 82
        Me.pic_PatSign.TabStop = False
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.FontBold = True
        Me.LabelX11.ForeColor = System.Drawing.Color.Black
        Me.LabelX11.Location = New System.Drawing.Point(5, 245)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(104, 21)
        Me.LabelX11.Symbol = ChrW(&HF0DA)
        Me.LabelX11.SymbolSize = 10.0!
        Me.LabelX11.TabIndex = 80
        Me.LabelX11.Text = "외출/외박사유"
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.FontBold = True
        Me.LabelX10.ForeColor = System.Drawing.Color.Black
        Me.LabelX10.Location = New System.Drawing.Point(5, 218)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(104, 21)
        Me.LabelX10.Symbol = ChrW(&HF0DA)
        Me.LabelX10.SymbolSize = 10.0!
        Me.LabelX10.TabIndex = 79
        Me.LabelX10.Text = "휴대전화"
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.FontBold = True
        Me.LabelX9.ForeColor = System.Drawing.Color.Black
        Me.LabelX9.Location = New System.Drawing.Point(5, 191)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(104, 21)
        Me.LabelX9.Symbol = ChrW(&HF0DA)
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 78
        Me.LabelX9.Text = "전화번호"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.FontBold = True
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(5, 164)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(104, 21)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 77
        Me.LabelX8.Text = "관계"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(5, 137)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(104, 21)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 81
        Me.LabelX7.Text = "보호자명"
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.FontBold = True
        Me.LabelX13.ForeColor = System.Drawing.Color.Black
        Me.LabelX13.Location = New System.Drawing.Point(5, 31)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(104, 21)
        Me.LabelX13.Symbol = ChrW(&HF0DA)
        Me.LabelX13.SymbolSize = 10.0!
        Me.LabelX13.TabIndex = 76
        Me.LabelX13.Text = "구분"
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.FontBold = True
        Me.LabelX12.ForeColor = System.Drawing.Color.Black
        Me.LabelX12.Location = New System.Drawing.Point(5, 54)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(104, 21)
        Me.LabelX12.Symbol = ChrW(&HF0DA)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 75
        Me.LabelX12.Text = "기간"
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(5, 82)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(104, 21)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 74
        Me.LabelX6.Text = "수진자명"
        '
        'chk_Stayout
        '
        Me.chk_Stayout.AutoSize = True
        Me.chk_Stayout.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Stayout.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Stayout.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk_Stayout.Location = New System.Drawing.Point(174, 31)
        Me.chk_Stayout.Name = "chk_Stayout"
        Me.chk_Stayout.Size = New System.Drawing.Size(51, 18)
        Me.chk_Stayout.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk_Stayout.TabIndex = 2
        Me.chk_Stayout.Text = "외박"
        '
        'chk_Goout
        '
        Me.chk_Goout.AutoSize = True
        Me.chk_Goout.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.chk_Goout.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Goout.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk_Goout.Checked = True
        Me.chk_Goout.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Goout.CheckValue = "Y"
        Me.chk_Goout.Location = New System.Drawing.Point(118, 31)
        Me.chk_Goout.Name = "chk_Goout"
        Me.chk_Goout.Size = New System.Drawing.Size(51, 18)
        Me.chk_Goout.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chk_Goout.TabIndex = 1
        Me.chk_Goout.Text = "외출"
        '
        'dt_ETime
        '
        Me.dt_ETime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_ETime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_ETime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_ETime.CustomFormat = "HH:mm:ss"
        Me.dt_ETime.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.TimeSelector
        Me.dt_ETime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dt_ETime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_ETime.IsPopupCalendarOpen = False
        Me.dt_ETime.Location = New System.Drawing.Point(471, 54)
        '
        '
        '
        Me.dt_ETime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_ETime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_ETime.MonthCalendar.ClearButtonVisible = True
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_ETime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ETime.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_ETime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_ETime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ETime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_ETime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ETime.MonthCalendar.TodayButtonVisible = True
        Me.dt_ETime.MonthCalendar.Visible = False
        Me.dt_ETime.Name = "dt_ETime"
        Me.dt_ETime.ShowUpDown = True
        Me.dt_ETime.Size = New System.Drawing.Size(101, 21)
        Me.dt_ETime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_ETime.TabIndex = 6
        Me.dt_ETime.Value = New Date(2017, 8, 24, 11, 7, 11, 0)
        '
        'dt_EYmd
        '
        Me.dt_EYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_EYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_EYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_EYmd.ButtonDropDown.Visible = True
        Me.dt_EYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_EYmd.IsPopupCalendarOpen = False
        Me.dt_EYmd.Location = New System.Drawing.Point(352, 54)
        '
        '
        '
        Me.dt_EYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_EYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_EYmd.MonthCalendar.ClearButtonVisible = True
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_EYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_EYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_EYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_EYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_EYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_EYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_EYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_EYmd.Name = "dt_EYmd"
        Me.dt_EYmd.Size = New System.Drawing.Size(116, 21)
        Me.dt_EYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_EYmd.TabIndex = 5
        Me.dt_EYmd.Value = New Date(2017, 8, 24, 11, 7, 0, 0)
        '
        'dt_SYmd
        '
        Me.dt_SYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_SYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_SYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_SYmd.ButtonDropDown.Visible = True
        Me.dt_SYmd.CustomFormat = "'On' MMMM - dd - yy 'AT' HH:mm"
        Me.dt_SYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_SYmd.IsPopupCalendarOpen = False
        Me.dt_SYmd.Location = New System.Drawing.Point(114, 55)
        '
        '
        '
        Me.dt_SYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_SYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_SYmd.MonthCalendar.ClearButtonVisible = True
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_SYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_SYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_SYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_SYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_SYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_SYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_SYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_SYmd.Name = "dt_SYmd"
        Me.dt_SYmd.Size = New System.Drawing.Size(113, 21)
        Me.dt_SYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dt_SYmd.TabIndex = 3
        Me.dt_SYmd.Value = New Date(2017, 8, 24, 11, 3, 6, 0)
        '
        'txt_StayingsuName
        '
        '
        '
        '
        Me.txt_StayingsuName.Border.Class = "TextBoxBorder"
        Me.txt_StayingsuName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_StayingsuName.Location = New System.Drawing.Point(114, 82)
        Me.txt_StayingsuName.Name = "txt_StayingsuName"
        Me.txt_StayingsuName.PreventEnterBeep = True
        Me.txt_StayingsuName.Size = New System.Drawing.Size(87, 21)
        Me.txt_StayingsuName.TabIndex = 7
        '
        'epanDamdang
        '
        Me.epanDamdang.CanvasColor = System.Drawing.SystemColors.Control
        Me.epanDamdang.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.epanDamdang.Controls.Add(Me.btnChargeUserSign)
        Me.epanDamdang.Controls.Add(Me.btnNsUserSign)
        Me.epanDamdang.Controls.Add(Me.btnCallDocSign)
        Me.epanDamdang.Controls.Add(Me.btnChargeImgLoad)
        Me.epanDamdang.Controls.Add(Me.btnNurseImgLoad)
        Me.epanDamdang.Controls.Add(Me.btnDoctorImgLoad)
        Me.epanDamdang.Controls.Add(Me.lblTitle4)
        Me.epanDamdang.Controls.Add(Me.btn_ChargeSign_Reset)
        Me.epanDamdang.Controls.Add(Me.btn_ChargeSign)
        Me.epanDamdang.Controls.Add(Me.pic_ChargeSign)
        Me.epanDamdang.Controls.Add(Me.btn_NurseSign_Reset)
        Me.epanDamdang.Controls.Add(Me.btn_NurseSign)
        Me.epanDamdang.Controls.Add(Me.btn_DoctorSign_Reset)
        Me.epanDamdang.Controls.Add(Me.btn_DoctorSign)
        Me.epanDamdang.Controls.Add(Me.pic_NurseSign)
        Me.epanDamdang.Controls.Add(Me.pic_DoctorSign)
        Me.epanDamdang.Controls.Add(Me.txt_Charge)
        Me.epanDamdang.Controls.Add(Me.txt_Nurse)
        Me.epanDamdang.Controls.Add(Me.com_Doctor)
        Me.epanDamdang.Controls.Add(Me.LabelX15)
        Me.epanDamdang.Controls.Add(Me.LabelX18)
        Me.epanDamdang.Controls.Add(Me.LabelX19)
        Me.epanDamdang.DisabledBackColor = System.Drawing.Color.Empty
        Me.epanDamdang.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.epanDamdang.ExpandButtonVisible = False
        Me.epanDamdang.HideControlsWhenCollapsed = True
        Me.epanDamdang.Location = New System.Drawing.Point(0, 479)
        Me.epanDamdang.Name = "epanDamdang"
        Me.epanDamdang.Size = New System.Drawing.Size(606, 205)
        '
        '
        '
        Me.epanDamdang.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.epanDamdang.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanDamdang.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanDamdang.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.epanDamdang.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.epanDamdang.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.epanDamdang.Style.GradientAngle = 90
        Me.epanDamdang.TabIndex = 31
        Me.epanDamdang.Text = " "
        Me.epanDamdang.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.epanDamdang.TitleStyle.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.epanDamdang.TitleStyle.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.epanDamdang.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.epanDamdang.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.epanDamdang.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.epanDamdang.TitleStyle.GradientAngle = 90
        Me.epanDamdang.TitleText = " "
        '
        'btnCallDocSign
        '
        Me.btnCallDocSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCallDocSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCallDocSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCallDocSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCallDocSign.Location = New System.Drawing.Point(346, 59)
        Me.btnCallDocSign.Name = "btnCallDocSign"
        Me.btnCallDocSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCallDocSign.Size = New System.Drawing.Size(27, 24)
        Me.btnCallDocSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCallDocSign.Symbol = ChrW(&HF090)
        Me.btnCallDocSign.SymbolColor = System.Drawing.Color.Navy
        Me.btnCallDocSign.SymbolSize = 13.0!
        Me.btnCallDocSign.TabIndex = 204
        '
        'btnChargeImgLoad
        '
        Me.btnChargeImgLoad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChargeImgLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnChargeImgLoad.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnChargeImgLoad.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnChargeImgLoad.Location = New System.Drawing.Point(346, 144)
        Me.btnChargeImgLoad.Name = "btnChargeImgLoad"
        Me.btnChargeImgLoad.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnChargeImgLoad.Size = New System.Drawing.Size(25, 24)
        Me.btnChargeImgLoad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnChargeImgLoad.Symbol = ChrW(&HF03E)
        Me.btnChargeImgLoad.SymbolColor = System.Drawing.Color.Navy
        Me.btnChargeImgLoad.SymbolSize = 13.0!
        Me.btnChargeImgLoad.TabIndex = 203
        '
        'btnNurseImgLoad
        '
        Me.btnNurseImgLoad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnNurseImgLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnNurseImgLoad.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnNurseImgLoad.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnNurseImgLoad.Location = New System.Drawing.Point(346, 88)
        Me.btnNurseImgLoad.Name = "btnNurseImgLoad"
        Me.btnNurseImgLoad.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnNurseImgLoad.Size = New System.Drawing.Size(25, 24)
        Me.btnNurseImgLoad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnNurseImgLoad.Symbol = ChrW(&HF03E)
        Me.btnNurseImgLoad.SymbolColor = System.Drawing.Color.Navy
        Me.btnNurseImgLoad.SymbolSize = 13.0!
        Me.btnNurseImgLoad.TabIndex = 202
        '
        'btnDoctorImgLoad
        '
        Me.btnDoctorImgLoad.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDoctorImgLoad.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDoctorImgLoad.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDoctorImgLoad.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnDoctorImgLoad.Location = New System.Drawing.Point(346, 33)
        Me.btnDoctorImgLoad.Name = "btnDoctorImgLoad"
        Me.btnDoctorImgLoad.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnDoctorImgLoad.Size = New System.Drawing.Size(25, 24)
        Me.btnDoctorImgLoad.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnDoctorImgLoad.Symbol = ChrW(&HF03E)
        Me.btnDoctorImgLoad.SymbolColor = System.Drawing.Color.Navy
        Me.btnDoctorImgLoad.SymbolSize = 13.0!
        Me.btnDoctorImgLoad.TabIndex = 201
        '
        'lblTitle4
        '
        Me.lblTitle4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitle4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitle4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblTitle4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblTitle4.Location = New System.Drawing.Point(5, 5)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(140, 16)
        Me.lblTitle4.Symbol = ChrW(&HF009)
        Me.lblTitle4.SymbolColor = System.Drawing.Color.Blue
        Me.lblTitle4.SymbolSize = 14.0!
        Me.lblTitle4.TabIndex = 200
        Me.lblTitle4.Text = "확인"
        '
        'btn_ChargeSign_Reset
        '
        Me.btn_ChargeSign_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ChargeSign_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ChargeSign_Reset.Location = New System.Drawing.Point(317, 170)
        Me.btn_ChargeSign_Reset.Name = "btn_ChargeSign_Reset"
        Me.btn_ChargeSign_Reset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_ChargeSign_Reset.Size = New System.Drawing.Size(25, 24)
        Me.btn_ChargeSign_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_ChargeSign_Reset.Symbol = ChrW(&HF01E)
        Me.btn_ChargeSign_Reset.SymbolColor = System.Drawing.Color.MediumVioletRed
        Me.btn_ChargeSign_Reset.SymbolSize = 13.0!
        Me.btn_ChargeSign_Reset.TabIndex = 112
        '
        'btn_ChargeSign
        '
        Me.btn_ChargeSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ChargeSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ChargeSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ChargeSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_ChargeSign.Location = New System.Drawing.Point(317, 144)
        Me.btn_ChargeSign.Name = "btn_ChargeSign"
        Me.btn_ChargeSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_ChargeSign.Size = New System.Drawing.Size(25, 24)
        Me.btn_ChargeSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_ChargeSign.Symbol = ChrW(&HF044)
        Me.btn_ChargeSign.SymbolColor = System.Drawing.Color.Navy
        Me.btn_ChargeSign.SymbolSize = 13.0!
        Me.btn_ChargeSign.TabIndex = 111
        '
        'pic_ChargeSign
        '
        Me.pic_ChargeSign.BackColor = System.Drawing.Color.White
        Me.pic_ChargeSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_ChargeSign.Location = New System.Drawing.Point(256, 144)
        Me.pic_ChargeSign.Name = "pic_ChargeSign"
        Me.pic_ChargeSign.Size = New System.Drawing.Size(55, 50)
        Me.pic_ChargeSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ChargeSign.TabIndex = 110
        Me.pic_ChargeSign.TabStop = False
        '
        'btn_NurseSign_Reset
        '
        Me.btn_NurseSign_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_NurseSign_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_NurseSign_Reset.Location = New System.Drawing.Point(317, 114)
        Me.btn_NurseSign_Reset.Name = "btn_NurseSign_Reset"
        Me.btn_NurseSign_Reset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_NurseSign_Reset.Size = New System.Drawing.Size(25, 24)
        Me.btn_NurseSign_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_NurseSign_Reset.Symbol = ChrW(&HF01E)
        Me.btn_NurseSign_Reset.SymbolColor = System.Drawing.Color.MediumVioletRed
        Me.btn_NurseSign_Reset.SymbolSize = 13.0!
        Me.btn_NurseSign_Reset.TabIndex = 109
        '
        'btn_NurseSign
        '
        Me.btn_NurseSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_NurseSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_NurseSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_NurseSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_NurseSign.Location = New System.Drawing.Point(317, 88)
        Me.btn_NurseSign.Name = "btn_NurseSign"
        Me.btn_NurseSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_NurseSign.Size = New System.Drawing.Size(25, 24)
        Me.btn_NurseSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_NurseSign.Symbol = ChrW(&HF044)
        Me.btn_NurseSign.SymbolColor = System.Drawing.Color.Navy
        Me.btn_NurseSign.SymbolSize = 13.0!
        Me.btn_NurseSign.TabIndex = 108
        '
        'btn_DoctorSign_Reset
        '
        Me.btn_DoctorSign_Reset.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_DoctorSign_Reset.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_DoctorSign_Reset.Location = New System.Drawing.Point(317, 59)
        Me.btn_DoctorSign_Reset.Name = "btn_DoctorSign_Reset"
        Me.btn_DoctorSign_Reset.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_DoctorSign_Reset.Size = New System.Drawing.Size(25, 24)
        Me.btn_DoctorSign_Reset.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_DoctorSign_Reset.Symbol = ChrW(&HF01E)
        Me.btn_DoctorSign_Reset.SymbolColor = System.Drawing.Color.MediumVioletRed
        Me.btn_DoctorSign_Reset.SymbolSize = 13.0!
        Me.btn_DoctorSign_Reset.TabIndex = 107
        '
        'btn_DoctorSign
        '
        Me.btn_DoctorSign.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_DoctorSign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_DoctorSign.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_DoctorSign.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_DoctorSign.Location = New System.Drawing.Point(317, 33)
        Me.btn_DoctorSign.Name = "btn_DoctorSign"
        Me.btn_DoctorSign.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_DoctorSign.Size = New System.Drawing.Size(25, 24)
        Me.btn_DoctorSign.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_DoctorSign.Symbol = ChrW(&HF044)
        Me.btn_DoctorSign.SymbolColor = System.Drawing.Color.Navy
        Me.btn_DoctorSign.SymbolSize = 13.0!
        Me.btn_DoctorSign.TabIndex = 106
        '
        'pic_NurseSign
        '
        Me.pic_NurseSign.BackColor = System.Drawing.Color.White
        Me.pic_NurseSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_NurseSign.Location = New System.Drawing.Point(256, 88)
        Me.pic_NurseSign.Name = "pic_NurseSign"
        Me.pic_NurseSign.Size = New System.Drawing.Size(55, 50)
        Me.pic_NurseSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_NurseSign.TabIndex = 105
        Me.pic_NurseSign.TabStop = False
        '
        'pic_DoctorSign
        '
        Me.pic_DoctorSign.BackColor = System.Drawing.Color.White
        Me.pic_DoctorSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_DoctorSign.Location = New System.Drawing.Point(256, 33)
        Me.pic_DoctorSign.Name = "pic_DoctorSign"
        Me.pic_DoctorSign.Size = New System.Drawing.Size(55, 50)
        Me.pic_DoctorSign.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_DoctorSign.TabIndex = 104
        Me.pic_DoctorSign.TabStop = False
        '
        'txt_Charge
        '
        '
        '
        '
        Me.txt_Charge.AutoSelectAll = True
        Me.txt_Charge.Border.Class = "TextBoxBorder"
        Me.txt_Charge.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Charge.Location = New System.Drawing.Point(114, 144)
        Me.txt_Charge.Name = "txt_Charge"
        Me.txt_Charge.PreventEnterBeep = True
        Me.txt_Charge.Size = New System.Drawing.Size(90, 21)
        Me.txt_Charge.TabIndex = 103
        '
        'txt_Nurse
        '
        '
        '
        '
        Me.txt_Nurse.AutoSelectAll = True
        Me.txt_Nurse.Border.Class = "TextBoxBorder"
        Me.txt_Nurse.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Nurse.Location = New System.Drawing.Point(114, 88)
        Me.txt_Nurse.Name = "txt_Nurse"
        Me.txt_Nurse.PreventEnterBeep = True
        Me.txt_Nurse.Size = New System.Drawing.Size(90, 21)
        Me.txt_Nurse.TabIndex = 102
        '
        'com_Doctor
        '
        Me.com_Doctor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_Doctor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_Doctor.DisplayMember = "doctor_myung"
        Me.com_Doctor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Doctor.DropDownHeight = 200
        Me.com_Doctor.DropDownWidth = 150
        Me.com_Doctor.FormattingEnabled = True
        Me.com_Doctor.IntegralHeight = False
        Me.com_Doctor.ItemHeight = 16
        Me.com_Doctor.Location = New System.Drawing.Point(114, 33)
        Me.com_Doctor.Name = "com_Doctor"
        Me.com_Doctor.Size = New System.Drawing.Size(126, 22)
        Me.com_Doctor.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.com_Doctor.TabIndex = 101
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.FontBold = True
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(6, 144)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(85, 21)
        Me.LabelX15.Symbol = ChrW(&HF0DA)
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 99
        Me.LabelX15.Text = "담당자"
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.FontBold = True
        Me.LabelX18.ForeColor = System.Drawing.Color.Black
        Me.LabelX18.Location = New System.Drawing.Point(6, 88)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.Size = New System.Drawing.Size(85, 21)
        Me.LabelX18.Symbol = ChrW(&HF0DA)
        Me.LabelX18.SymbolSize = 10.0!
        Me.LabelX18.TabIndex = 98
        Me.LabelX18.Text = "담당간호사"
        '
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.FontBold = True
        Me.LabelX19.ForeColor = System.Drawing.Color.Black
        Me.LabelX19.Location = New System.Drawing.Point(6, 35)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.Size = New System.Drawing.Size(85, 21)
        Me.LabelX19.Symbol = ChrW(&HF0DA)
        Me.LabelX19.SymbolSize = 10.0!
        Me.LabelX19.TabIndex = 100
        Me.LabelX19.Text = "담당의사"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.btn_mExit)
        Me.PanelEx2.Controls.Add(Me.btn_mDelete)
        Me.PanelEx2.Controls.Add(Me.btn_mSave)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1140, 50)
        '
        '
        '
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 60
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(983, 7)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(75, 36)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnPrint.Symbol = ChrW(&HF0F6)
        Me.btnPrint.SymbolColor = System.Drawing.Color.DarkOliveGreen
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 113
        Me.btnPrint.Text = "출력"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(829, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(75, 36)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolColor = System.Drawing.Color.Gold
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 112
        Me.btnCancel.Text = "취소"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.Location = New System.Drawing.Point(1060, 7)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mExit.Size = New System.Drawing.Size(75, 36)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 111
        Me.btn_mExit.Text = "종료"
        '
        'btn_mDelete
        '
        Me.btn_mDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mDelete.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mDelete.Location = New System.Drawing.Point(906, 7)
        Me.btn_mDelete.Name = "btn_mDelete"
        Me.btn_mDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mDelete.Size = New System.Drawing.Size(75, 36)
        Me.btn_mDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mDelete.Symbol = ChrW(&HF014)
        Me.btn_mDelete.SymbolSize = 15.0!
        Me.btn_mDelete.TabIndex = 109
        Me.btn_mDelete.Text = "삭제"
        '
        'btn_mSave
        '
        Me.btn_mSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.Location = New System.Drawing.Point(752, 7)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btn_mSave.Size = New System.Drawing.Size(75, 36)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btn_mSave.Symbol = ChrW(&HF0C7)
        Me.btn_mSave.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 110
        Me.btn_mSave.Text = "저장"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnNsUserSign
        '
        Me.btnNsUserSign.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image1"), System.Drawing.Image)
        Me.btnNsUserSign.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNsUserSign.Location = New System.Drawing.Point(346, 114)
        Me.btnNsUserSign.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnNsUserSign.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnNsUserSign.Name = "btnNsUserSign"
        Me.btnNsUserSign.Size = New System.Drawing.Size(27, 24)
        Me.btnNsUserSign.TabIndex = 205
        Me.btnNsUserSign.ToolTip = "아이디 서명 불러오기"
        '
        'btnChargeUserSign
        '
        Me.btnChargeUserSign.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnChargeUserSign.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnChargeUserSign.Location = New System.Drawing.Point(346, 170)
        Me.btnChargeUserSign.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnChargeUserSign.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnChargeUserSign.Name = "btnChargeUserSign"
        Me.btnChargeUserSign.Size = New System.Drawing.Size(27, 24)
        Me.btnChargeUserSign.TabIndex = 206
        Me.btnChargeUserSign.ToolTip = "아이디 서명 불러오기"
        '
        'frmStayingOver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1140, 734)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.MinimumSize = New System.Drawing.Size(1148, 743)
        Me.Name = "frmStayingOver"
        Me.Text = "외출/외박등록"
        Me.epanReturn.ResumeLayout(False)
        Me.epanReturn.PerformLayout()
        CType(Me.chk퇴원.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk귀원.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_RTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_RYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epanPInfo.ResumeLayout(False)
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.spr_StayingOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_StayingOver_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        CType(Me.dt_Lymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_Fymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.epanStayOver.ResumeLayout(False)
        Me.epanStayOver.PerformLayout()
        CType(Me.dt_STime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_GuardSign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_PatSign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_ETime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_EYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_SYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.epanDamdang.ResumeLayout(False)
        CType(Me.pic_ChargeSign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_NurseSign, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_DoctorSign, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents Flyout1 As DevComponents.DotNetBar.Controls.Flyout
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_bySill As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_suName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_age As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_GuardSign_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_GuardSign As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_PatSign_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_PatSign As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents chk_Goout As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txt_StayingsuName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btn_ChargeSign_Reset As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
