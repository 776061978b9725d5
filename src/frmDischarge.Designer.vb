<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDischarge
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

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDischarge))
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txt_chart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dt_ibYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txt_suName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_age = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_bySill = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.dt_TTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.com_Jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lab_itauto = New DevComponents.DotNetBar.LabelX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.btn_mCancel = New DevComponents.DotNetBar.ButtonX()
        Me.dt_TYmd = New System.Windows.Forms.DateTimePicker()
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_TTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.LabelX2.Location = New System.Drawing.Point(8, 28)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(71, 21)
        Me.LabelX2.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 77
        Me.LabelX2.Text = "입원일자"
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
        Me.LabelX3.Location = New System.Drawing.Point(211, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(71, 21)
        Me.LabelX3.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 75
        Me.LabelX3.Text = "수진자명"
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
        Me.LabelX5.Location = New System.Drawing.Point(211, 28)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 21)
        Me.LabelX5.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 73
        Me.LabelX5.Text = "성/나이"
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
        Me.LabelX1.Location = New System.Drawing.Point(8, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(71, 21)
        Me.LabelX1.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 76
        Me.LabelX1.Text = "차트번호"
        '
        'txt_chart
        '
        '
        '
        '
        Me.txt_chart.Border.Class = "TextBoxBorder"
        Me.txt_chart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txt_chart.ButtonCustom.Symbol = Global.Microsoft.VisualBasic.ChrW(61442)
        Me.txt_chart.Enabled = False
        Me.txt_chart.Location = New System.Drawing.Point(80, 6)
        Me.txt_chart.Name = "txt_chart"
        Me.txt_chart.PreventEnterBeep = True
        Me.txt_chart.Size = New System.Drawing.Size(116, 21)
        Me.txt_chart.TabIndex = 69
        '
        'dt_ibYmd
        '
        '
        '
        '
        Me.dt_ibYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_ibYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_ibYmd.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.dt_ibYmd.ButtonDropDown.Visible = True
        Me.dt_ibYmd.Enabled = False
        Me.dt_ibYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_ibYmd.IsPopupCalendarOpen = False
        Me.dt_ibYmd.Location = New System.Drawing.Point(80, 28)
        '
        '
        '
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_ibYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_ibYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dt_ibYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_ibYmd.Name = "dt_ibYmd"
        Me.dt_ibYmd.Size = New System.Drawing.Size(116, 21)
        Me.dt_ibYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_ibYmd.TabIndex = 72
        '
        'txt_suName
        '
        '
        '
        '
        Me.txt_suName.Border.Class = "TextBoxBorder"
        Me.txt_suName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txt_suName.ButtonCustom.Symbol = Global.Microsoft.VisualBasic.ChrW(61442)
        Me.txt_suName.Enabled = False
        Me.txt_suName.Location = New System.Drawing.Point(283, 6)
        Me.txt_suName.Name = "txt_suName"
        Me.txt_suName.PreventEnterBeep = True
        Me.txt_suName.Size = New System.Drawing.Size(100, 21)
        Me.txt_suName.TabIndex = 70
        '
        'txt_age
        '
        '
        '
        '
        Me.txt_age.Border.Class = "TextBoxBorder"
        Me.txt_age.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_age.Enabled = False
        Me.txt_age.Location = New System.Drawing.Point(283, 28)
        Me.txt_age.Name = "txt_age"
        Me.txt_age.PreventEnterBeep = True
        Me.txt_age.Size = New System.Drawing.Size(56, 21)
        Me.txt_age.TabIndex = 71
        '
        'txt_bySill
        '
        '
        '
        '
        Me.txt_bySill.BackgroundStyle.Class = "TextBoxBorder"
        Me.txt_bySill.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_bySill.Enabled = False
        Me.txt_bySill.Location = New System.Drawing.Point(80, 50)
        Me.txt_bySill.Name = "txt_bySill"
        Me.txt_bySill.Size = New System.Drawing.Size(116, 20)
        Me.txt_bySill.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txt_bySill.TabIndex = 78
        Me.txt_bySill.Text = ""
        Me.txt_bySill.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.LabelX4.Location = New System.Drawing.Point(8, 50)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 21)
        Me.LabelX4.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 74
        Me.LabelX4.Text = "병      실"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(8, 72)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(374, 17)
        Me.Line1.TabIndex = 79
        Me.Line1.Text = "Line1"
        '
        'dt_TTime
        '
        Me.dt_TTime.AutoAdvance = True
        Me.dt_TTime.AutoSelectDate = True
        '
        '
        '
        Me.dt_TTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_TTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_TTime.ButtonDropDown.Shortcut = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), DevComponents.DotNetBar.eShortcut)
        Me.dt_TTime.CustomFormat = "HH:mm"
        Me.dt_TTime.Format = CType(0, DevComponents.Editors.eDateTimePickerFormat)
        Me.dt_TTime.IsPopupCalendarOpen = False
        Me.dt_TTime.Location = New System.Drawing.Point(199, 87)
        '
        '
        '
        '
        '
        '
        Me.dt_TTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_TTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_TTime.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_TTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_TTime.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_TTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground2
        Me.dt_TTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_TTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemBackground
        Me.dt_TTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_TTime.MonthCalendar.TodayButtonVisible = True
        Me.dt_TTime.Name = "dt_TTime"
        Me.dt_TTime.Size = New System.Drawing.Size(60, 21)
        Me.dt_TTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_TTime.TabIndex = 81
        Me.dt_TTime.Value = New Date(2017, 8, 24, 11, 4, 12, 0)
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
        Me.LabelX12.Location = New System.Drawing.Point(8, 86)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(71, 21)
        Me.LabelX12.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 82
        Me.LabelX12.Text = "퇴원일"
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
        Me.LabelX15.Location = New System.Drawing.Point(211, 50)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(71, 21)
        Me.LabelX15.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 85
        Me.LabelX15.Text = "진 찰 실"
        '
        'com_Jinchal
        '
        Me.com_Jinchal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_Jinchal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_Jinchal.DisplayMember = "doctor_myung"
        Me.com_Jinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Jinchal.DropDownColumns = "doctor_code, doctor_myung"
        Me.com_Jinchal.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "의사명"
        Me.com_Jinchal.DropDownHeight = 200
        Me.com_Jinchal.DropDownWidth = 150
        Me.com_Jinchal.Enabled = False
        Me.com_Jinchal.FormattingEnabled = True
        Me.com_Jinchal.IntegralHeight = False
        Me.com_Jinchal.ItemHeight = 16
        Me.com_Jinchal.Location = New System.Drawing.Point(283, 50)
        Me.com_Jinchal.Name = "com_Jinchal"
        Me.com_Jinchal.Size = New System.Drawing.Size(99, 22)
        Me.com_Jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Jinchal.TabIndex = 86
        Me.com_Jinchal.ValueMember = "doctor_code"
        '
        'lab_itauto
        '
        '
        '
        '
        Me.lab_itauto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_itauto.Location = New System.Drawing.Point(312, 86)
        Me.lab_itauto.Name = "lab_itauto"
        Me.lab_itauto.Size = New System.Drawing.Size(75, 23)
        Me.lab_itauto.TabIndex = 87
        Me.lab_itauto.Visible = False
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExit.Location = New System.Drawing.Point(307, 138)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExit.Symbol = Global.Microsoft.VisualBasic.ChrW(61457)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 110
        Me.btn_mExit.Text = "종료"
        '
        'btn_mSave
        '
        Me.btn_mSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mSave.Location = New System.Drawing.Point(228, 138)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSave.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mSave.Symbol = Global.Microsoft.VisualBasic.ChrW(61639)
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 109
        Me.btn_mSave.Text = "저장"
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
        Me.LabelX6.Location = New System.Drawing.Point(8, 113)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(108, 21)
        Me.LabelX6.Symbol = Global.Microsoft.VisualBasic.ChrW(61658)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 82
        Me.LabelX6.Text = "퇴원진행여부 : "
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(122, 112)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(0, 0)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 82
        '
        'btn_mCancel
        '
        Me.btn_mCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_mCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mCancel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mCancel.Location = New System.Drawing.Point(12, 138)
        Me.btn_mCancel.Name = "btn_mCancel"
        Me.btn_mCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mCancel.Size = New System.Drawing.Size(75, 45)
        Me.btn_mCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(61460)
        Me.btn_mCancel.SymbolSize = 15.0!
        Me.btn_mCancel.TabIndex = 109
        Me.btn_mCancel.Text = "퇴원취소"
        Me.btn_mCancel.Visible = False
        '
        'dt_TYmd
        '
        Me.dt_TYmd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_TYmd.Location = New System.Drawing.Point(80, 87)
        Me.dt_TYmd.Name = "dt_TYmd"
        Me.dt_TYmd.Size = New System.Drawing.Size(116, 21)
        Me.dt_TYmd.TabIndex = 111
        '
        'frmDischarge
        '
        Me.ClientSize = New System.Drawing.Size(392, 187)
        Me.Controls.Add(Me.dt_TYmd)
        Me.Controls.Add(Me.btn_mExit)
        Me.Controls.Add(Me.btn_mCancel)
        Me.Controls.Add(Me.btn_mSave)
        Me.Controls.Add(Me.lab_itauto)
        Me.Controls.Add(Me.com_Jinchal)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.dt_TTime)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txt_chart)
        Me.Controls.Add(Me.dt_ibYmd)
        Me.Controls.Add(Me.txt_suName)
        Me.Controls.Add(Me.txt_age)
        Me.Controls.Add(Me.txt_bySill)
        Me.Controls.Add(Me.LabelX4)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(408, 218)
        Me.Name = "frmDischarge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "퇴원등록"
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_TTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_chart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dt_ibYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txt_suName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_age As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_bySill As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents dt_TTime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Public WithEvents com_Jinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lab_itauto As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dt_TYmd As System.Windows.Forms.DateTimePicker
End Class
