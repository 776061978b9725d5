<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeOrderDay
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
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeOrderDay))
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txt_bySill = New DevComponents.DotNetBar.Controls.MaskedTextBoxAdv()
        Me.txt_age = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_suName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dt_ibYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txt_chart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.com_Jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.com_DayIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.com_TermIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lab_itauto = New DevComponents.DotNetBar.LabelX()
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(17, 59)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(71, 21)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 95
        Me.LabelX4.Text = "병      실"
        '
        'txt_bySill
        '
        '
        '
        '
        Me.txt_bySill.BackgroundStyle.Class = "TextBoxBorder"
        Me.txt_bySill.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_bySill.Location = New System.Drawing.Point(89, 59)
        Me.txt_bySill.Name = "txt_bySill"
        Me.txt_bySill.ReadOnly = True
        Me.txt_bySill.Size = New System.Drawing.Size(116, 20)
        Me.txt_bySill.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.txt_bySill.TabIndex = 99
        Me.txt_bySill.Text = ""
        Me.txt_bySill.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_age
        '
        Me.txt_age.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_age.Border.Class = "TextBoxBorder"
        Me.txt_age.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_age.Location = New System.Drawing.Point(292, 37)
        Me.txt_age.Name = "txt_age"
        Me.txt_age.PreventEnterBeep = True
        Me.txt_age.ReadOnly = True
        Me.txt_age.Size = New System.Drawing.Size(56, 21)
        Me.txt_age.TabIndex = 92
        '
        'txt_suName
        '
        Me.txt_suName.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_suName.Border.Class = "TextBoxBorder"
        Me.txt_suName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_suName.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txt_suName.Location = New System.Drawing.Point(292, 15)
        Me.txt_suName.Name = "txt_suName"
        Me.txt_suName.PreventEnterBeep = True
        Me.txt_suName.ReadOnly = True
        Me.txt_suName.Size = New System.Drawing.Size(100, 21)
        Me.txt_suName.TabIndex = 91
        '
        'dt_ibYmd
        '
        '
        '
        '
        Me.dt_ibYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_ibYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_ibYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_ibYmd.ButtonDropDown.Visible = True
        Me.dt_ibYmd.Enabled = False
        Me.dt_ibYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_ibYmd.IsPopupCalendarOpen = False
        Me.dt_ibYmd.Location = New System.Drawing.Point(89, 37)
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
        Me.dt_ibYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_ibYmd.TabIndex = 93
        '
        'txt_chart
        '
        Me.txt_chart.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_chart.Border.Class = "TextBoxBorder"
        Me.txt_chart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_chart.ButtonCustom.Symbol = ChrW(&HF002)
        Me.txt_chart.Location = New System.Drawing.Point(89, 15)
        Me.txt_chart.Name = "txt_chart"
        Me.txt_chart.PreventEnterBeep = True
        Me.txt_chart.ReadOnly = True
        Me.txt_chart.Size = New System.Drawing.Size(116, 21)
        Me.txt_chart.TabIndex = 90
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(17, 15)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(71, 21)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 97
        Me.LabelX1.Text = "차트번호"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(220, 37)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(71, 21)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 94
        Me.LabelX5.Text = "성/나이"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(220, 15)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(71, 21)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 96
        Me.LabelX3.Text = "수진자명"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(17, 37)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(71, 21)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 98
        Me.LabelX2.Text = "입원일자"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(17, 81)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(374, 17)
        Me.Line1.TabIndex = 100
        Me.Line1.Text = "Line1"
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.FontBold = True
        Me.LabelX15.ForeColor = System.Drawing.Color.Black
        Me.LabelX15.Location = New System.Drawing.Point(220, 59)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(71, 21)
        Me.LabelX15.Symbol = ChrW(&HF0DA)
        Me.LabelX15.SymbolSize = 10.0!
        Me.LabelX15.TabIndex = 104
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
        Me.com_Jinchal.Location = New System.Drawing.Point(292, 59)
        Me.com_Jinchal.Name = "com_Jinchal"
        Me.com_Jinchal.Size = New System.Drawing.Size(99, 22)
        Me.com_Jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Jinchal.TabIndex = 105
        Me.com_Jinchal.ValueMember = "doctor_code"
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.FontBold = True
        Me.LabelX7.ForeColor = System.Drawing.Color.Black
        Me.LabelX7.Location = New System.Drawing.Point(17, 95)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(71, 21)
        Me.LabelX7.Symbol = ChrW(&HF0DA)
        Me.LabelX7.SymbolSize = 10.0!
        Me.LabelX7.TabIndex = 104
        Me.LabelX7.Text = "오더구분"
        '
        'com_DayIndex
        '
        Me.com_DayIndex.DisplayMember = "text"
        Me.com_DayIndex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_DayIndex.DropDownHeight = 200
        Me.com_DayIndex.DropDownWidth = 150
        Me.com_DayIndex.FormattingEnabled = True
        Me.com_DayIndex.IntegralHeight = False
        Me.com_DayIndex.ItemHeight = 16
        Me.com_DayIndex.Location = New System.Drawing.Point(89, 95)
        Me.com_DayIndex.Name = "com_DayIndex"
        Me.com_DayIndex.Size = New System.Drawing.Size(99, 22)
        Me.com_DayIndex.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_DayIndex.TabIndex = 105
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(220, 95)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(71, 21)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 104
        Me.LabelX6.Text = "반복구분"
        '
        'com_TermIndex
        '
        Me.com_TermIndex.DisplayMember = "text"
        Me.com_TermIndex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_TermIndex.DropDownHeight = 200
        Me.com_TermIndex.DropDownWidth = 150
        Me.com_TermIndex.FormattingEnabled = True
        Me.com_TermIndex.IntegralHeight = False
        Me.com_TermIndex.ItemHeight = 16
        Me.com_TermIndex.Location = New System.Drawing.Point(292, 95)
        Me.com_TermIndex.Name = "com_TermIndex"
        Me.com_TermIndex.Size = New System.Drawing.Size(99, 22)
        Me.com_TermIndex.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_TermIndex.TabIndex = 105
        '
        'lab_itauto
        '
        Me.lab_itauto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_itauto.Location = New System.Drawing.Point(17, 123)
        Me.lab_itauto.Name = "lab_itauto"
        Me.lab_itauto.Size = New System.Drawing.Size(75, 23)
        Me.lab_itauto.TabIndex = 106
        Me.lab_itauto.Visible = False
        '
        'btn_mSave
        '
        Me.btn_mSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.Location = New System.Drawing.Point(254, 139)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSave.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mSave.Symbol = ChrW(&HF0C7)
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 107
        Me.btn_mSave.Text = "저장"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.Location = New System.Drawing.Point(330, 139)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 108
        Me.btn_mExit.Text = "종료"
        '
        'frmChangeOrderDay
        '
        Me.ClientSize = New System.Drawing.Size(417, 194)
        Me.Controls.Add(Me.btn_mExit)
        Me.Controls.Add(Me.btn_mSave)
        Me.Controls.Add(Me.lab_itauto)
        Me.Controls.Add(Me.com_TermIndex)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.com_DayIndex)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.com_Jinchal)
        Me.Controls.Add(Me.LabelX15)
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
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(433, 232)
        Me.MinimumSize = New System.Drawing.Size(433, 232)
        Me.Name = "frmChangeOrderDay"
        Me.Text = "환자별 오더일자 등록"
        CType(Me.dt_ibYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_bySill As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents txt_age As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_suName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dt_ibYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txt_chart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Public WithEvents com_Jinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Public WithEvents com_DayIndex As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Public WithEvents com_TermIndex As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lab_itauto As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
End Class
