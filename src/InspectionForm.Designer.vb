Partial Class InspectionForm
    Inherits System.Windows.Forms.UserControl

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim SuperTabPanelColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim SuperTabPanelColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim SuperTabPanelColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelColorTable()
        Dim SuperTabPanelItemColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabPanelItemColorTable()
        Dim SuperTabLinearGradientColorTable3 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType8 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType9 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ComponentResourceManager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InspectionForm))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBoxX1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.chk_Kibon = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmbSearch = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.dtiTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txt_Activity = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_Problem = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.sTab_ldrg = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel5 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprD = New FarPoint.Win.Spread.FpSpread()
        Me.sprD_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.CriterionNCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionGCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionMCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionFCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionLCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionECheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionKCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionDCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionJCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionCCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionICheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionBCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionHCheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CriterionACheckBox = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txt_C5N = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5G = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5M = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5F = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5L = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5E = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5K = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5D = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5J = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5C = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5I = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5B = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5H = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.txt_C5A = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel6 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.lblBigo = New DevComponents.DotNetBar.LabelX()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optE2_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optE2_0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optE1_1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.optE1_0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GroupTwoLabel = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.GroupTwoSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprG2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txt_Bigo = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnGetLtcdrg = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.sTab_ldrg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sTab_ldrg.SuspendLayout()
        Me.SuperTabControlPanel5.SuspendLayout()
        CType(Me.sprD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprD_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.SuperTabControlPanel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GroupTwoSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprG2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.CheckBoxX1)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.chk_Kibon)
        Me.Panel1.Controls.Add(Me.cmbSearch)
        Me.Panel1.Controls.Add(Me.LabelX1)
        Me.Panel1.Controls.Add(Me.dtiTime)
        Me.Panel1.Controls.Add(Me.LabelX8)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(738, 33)
        Me.Panel1.TabIndex = 4
        '
        'CheckBoxX1
        '
        Me.CheckBoxX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxX1.AutoSize = True
        '
        '
        '
        Me.CheckBoxX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxX1.Checked = True
        Me.CheckBoxX1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxX1.CheckValue = "Y"
        Me.CheckBoxX1.Location = New System.Drawing.Point(459, 9)
        Me.CheckBoxX1.Name = "CheckBoxX1"
        Me.CheckBoxX1.Size = New System.Drawing.Size(88, 18)
        Me.CheckBoxX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CheckBoxX1.TabIndex = 66
        Me.CheckBoxX1.Text = "간호기록지"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(660, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.TabIndex = 65
        Me.btnSave.Text = "저장"
        Me.btnSave.TextColor = System.Drawing.Color.White
        '
        'chk_Kibon
        '
        Me.chk_Kibon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Kibon.AutoSize = True
        '
        '
        '
        Me.chk_Kibon.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Kibon.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.chk_Kibon.Location = New System.Drawing.Point(553, 9)
        Me.chk_Kibon.Name = "chk_Kibon"
        Me.chk_Kibon.Size = New System.Drawing.Size(101, 18)
        Me.chk_Kibon.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Kibon.TabIndex = 64
        Me.chk_Kibon.Text = "환자기본정보"
        '
        'cmbSearch
        '
        Me.cmbSearch.DisplayMember = "Text"
        Me.cmbSearch.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearch.FormattingEnabled = True
        Me.cmbSearch.ItemHeight = 15
        Me.cmbSearch.Location = New System.Drawing.Point(306, 6)
        Me.cmbSearch.Name = "cmbSearch"
        Me.cmbSearch.Size = New System.Drawing.Size(103, 21)
        Me.cmbSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSearch.TabIndex = 63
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
        Me.LabelX1.Location = New System.Drawing.Point(161, 8)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(150, 18)
        Me.LabelX1.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 62
        Me.LabelX1.Text = "점검기록 작성 리스트"
        '
        'dtiTime
        '
        Me.dtiTime.AutoAdvance = True
        '
        '
        '
        Me.dtiTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiTime.CustomFormat = "HH:mm"
        Me.dtiTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtiTime.IsPopupCalendarOpen = False
        Me.dtiTime.Location = New System.Drawing.Point(86, 6)
        '
        '
        '
        Me.dtiTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiTime.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.DisplayMonth = New Date(2019, 3, 1, 0, 0, 0, 0)
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime.Name = "dtiTime"
        Me.dtiTime.Size = New System.Drawing.Size(60, 21)
        Me.dtiTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiTime.TabIndex = 61
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.FontBold = True
        Me.LabelX8.ForeColor = System.Drawing.Color.Black
        Me.LabelX8.Location = New System.Drawing.Point(5, 8)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(84, 18)
        Me.LabelX8.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 60
        Me.LabelX8.Text = "작성 시간"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.LabelX2)
        Me.PanelEx3.Controls.Add(Me.LabelX3)
        Me.PanelEx3.Controls.Add(Me.txt_Activity)
        Me.PanelEx3.Controls.Add(Me.txt_Problem)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 33)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(738, 112)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 55
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(363, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(19, 59)
        Me.LabelX2.TabIndex = 1
        Me.LabelX2.Text = "간" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "호" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "활" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "동"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(27, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(19, 59)
        Me.LabelX3.TabIndex = 1
        Me.LabelX3.Text = "간" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "호" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "문" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "제"
        '
        'txt_Activity
        '
        '
        '
        '
        Me.txt_Activity.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Activity.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Activity.Location = New System.Drawing.Point(388, 6)
        Me.txt_Activity.Name = "txt_Activity"
        Me.txt_Activity.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Activity.Size = New System.Drawing.Size(280, 100)
        Me.txt_Activity.TabIndex = 0
        '
        'txt_Problem
        '
        '
        '
        '
        Me.txt_Problem.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Problem.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Problem.Location = New System.Drawing.Point(52, 6)
        Me.txt_Problem.Name = "txt_Problem"
        Me.txt_Problem.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Problem.Size = New System.Drawing.Size(280, 100)
        Me.txt_Problem.TabIndex = 0
        '
        'sTab_ldrg
        '
        Me.sTab_ldrg.BackColor = System.Drawing.Color.Transparent
        Me.sTab_ldrg.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sTab_ldrg.ControlBox.MenuBox.Name = ""
        Me.sTab_ldrg.ControlBox.Name = ""
        Me.sTab_ldrg.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sTab_ldrg.ControlBox.MenuBox, Me.sTab_ldrg.ControlBox.CloseBox})
        Me.sTab_ldrg.Controls.Add(Me.SuperTabControlPanel5)
        Me.sTab_ldrg.Controls.Add(Me.SuperTabControlPanel4)
        Me.sTab_ldrg.Controls.Add(Me.SuperTabControlPanel6)
        Me.sTab_ldrg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sTab_ldrg.Location = New System.Drawing.Point(0, 145)
        Me.sTab_ldrg.Name = "sTab_ldrg"
        Me.sTab_ldrg.ReorderTabsEnabled = True
        Me.sTab_ldrg.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sTab_ldrg.SelectedTabIndex = 0
        Me.sTab_ldrg.Size = New System.Drawing.Size(738, 388)
        Me.sTab_ldrg.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sTab_ldrg.TabIndex = 56
        Me.sTab_ldrg.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem4, Me.SuperTabItem7, Me.SuperTabItem8})
        Me.sTab_ldrg.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.VisualStudio2008Document
        Me.sTab_ldrg.Text = "SuperTabControl2"
        '
        'SuperTabControlPanel5
        '
        Me.SuperTabControlPanel5.Controls.Add(Me.sprD)
        Me.SuperTabControlPanel5.Controls.Add(Me.LabelX5)
        Me.SuperTabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel5.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel5.Name = "SuperTabControlPanel5"
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.White}
        SuperTabPanelItemColorTable1.Background = SuperTabLinearGradientColorTable1
        SuperTabPanelColorTable1.Default = SuperTabPanelItemColorTable1
        Me.SuperTabControlPanel5.PanelColor = SuperTabPanelColorTable1
        Me.SuperTabControlPanel5.Size = New System.Drawing.Size(738, 360)
        Me.SuperTabControlPanel5.TabIndex = 0
        Me.SuperTabControlPanel5.TabItem = Me.SuperTabItem7
        '
        'sprD
        '
        Me.sprD.AccessibleDescription = "sprD, Sheet1, Row 0, Column 0"
        Me.sprD.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprD.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprD.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprD.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprD.Location = New System.Drawing.Point(5, 42)
        Me.sprD.Name = "sprD"
        Me.sprD.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprD_Sheet1})
        Me.sprD.Size = New System.Drawing.Size(733, 277)
        Me.sprD.TabIndex = 5
        Me.sprD.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprD.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprD.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprD.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprD_Sheet1
        '
        Me.sprD_Sheet1.Reset()
        Me.sprD_Sheet1.SheetName = "Sheet1"
        Me.sprD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprD_Sheet1.OperationsStyle
        '
        Me.sprD_Sheet1.ColumnCount = 7
        Me.sprD_Sheet1.ColumnHeader.RowCount = 2
        Me.sprD_Sheet1.RowCount = 10
        Me.sprD_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(0, 0).Value = "1. 옷벗고 입기"
        Me.sprD_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(1, 0).Value = "2. 세수하기"
        Me.sprD_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(2, 0).Value = "3. 양치질하기"
        Me.sprD_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(3, 0).Value = "4. 목욕하기"
        Me.sprD_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(4, 0).Value = "5. 식사하기"
        Me.sprD_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(5, 0).Value = "6. 체위변경하기"
        Me.sprD_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(6, 0).Value = "7. 일어나 앉기"
        Me.sprD_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(7, 0).Value = "8. 옮겨앉기"
        Me.sprD_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(8, 0).Value = "9. 방밖으로 나오기"
        Me.sprD_Sheet1.Cells.Get(8, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprD_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprD_Sheet1.Cells.Get(9, 0).Value = "10. 화장실 사용하기"
        Me.sprD_Sheet1.Cells.Get(9, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        '
        'sprD_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.sprD_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        '
        'sprD_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprD_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항 목"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 6
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "기 능 자 립 정 도"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 1).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "완전자립"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 2).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "감독필요"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "약간의도움"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 4).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "상당한도움"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 5).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "전적인도움"
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 6).Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprD_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "행위발생안함"
        '
        'sprD_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.sprD_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprD_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprD_Sheet1.Columns.Get(0).Width = 153.0!
        Me.sprD_Sheet1.Columns.Get(1).CellType = CheckBoxCellType1
        Me.sprD_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(1).Label = "완전자립"
        Me.sprD_Sheet1.Columns.Get(1).Tag = "완전자립"
        Me.sprD_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(1).Width = 96.0!
        Me.sprD_Sheet1.Columns.Get(2).CellType = CheckBoxCellType2
        Me.sprD_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(2).Label = "감독필요"
        Me.sprD_Sheet1.Columns.Get(2).Tag = "감독필요"
        Me.sprD_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(2).Width = 96.0!
        Me.sprD_Sheet1.Columns.Get(3).CellType = CheckBoxCellType3
        Me.sprD_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(3).Label = "약간의도움"
        Me.sprD_Sheet1.Columns.Get(3).Tag = "약간의도움"
        Me.sprD_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(3).Width = 96.0!
        Me.sprD_Sheet1.Columns.Get(4).CellType = CheckBoxCellType4
        Me.sprD_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(4).Label = "상당한도움"
        Me.sprD_Sheet1.Columns.Get(4).Tag = "상당한도움"
        Me.sprD_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(4).Width = 96.0!
        Me.sprD_Sheet1.Columns.Get(5).CellType = CheckBoxCellType5
        Me.sprD_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(5).Label = "전적인도움"
        Me.sprD_Sheet1.Columns.Get(5).Tag = "전적인도움"
        Me.sprD_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(5).Width = 96.0!
        Me.sprD_Sheet1.Columns.Get(6).CellType = CheckBoxCellType6
        Me.sprD_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(6).Label = "행위발생안함"
        Me.sprD_Sheet1.Columns.Get(6).Tag = "행위발생안함"
        Me.sprD_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.Columns.Get(6).Width = 96.0!
        '
        'sprD_Sheet1.DefaultStyle
        '
        Me.sprD_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.DefaultStyle.Locked = False
        '
        'sprD_Sheet1.FilterBar.DefaultStyle
        '
        Me.sprD_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.FilterBar.DefaultStyle.Locked = False
        '
        'sprD_Sheet1.FilterBarHeaderStyle
        '
        Me.sprD_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprD_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprD_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprD_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprD_Sheet1.Protect = True
        '
        'sprD_Sheet1.RowHeader.Columns.Default
        '
        Me.sprD_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprD_Sheet1.RowHeader.DefaultStyle
        '
        Me.sprD_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprD_Sheet1.RowHeader.Visible = False
        Me.sprD_Sheet1.Rows.Get(0).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(1).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(2).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(4).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(5).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(6).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(7).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(8).Height = 23.0!
        Me.sprD_Sheet1.Rows.Get(9).Height = 23.0!
        Me.sprD_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprD_Sheet1.SheetCornerStyle.Locked = False
        Me.sprD_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprD_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX5.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(190, Byte), Integer))
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Location = New System.Drawing.Point(0, 10)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(735, 26)
        Me.LabelX5.TabIndex = 3
        Me.LabelX5.Text = "D. 신 체 기 능"
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.AttachedControl = Me.SuperTabControlPanel5
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Text = "D.신체"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.AutoScroll = True
        Me.SuperTabControlPanel4.Controls.Add(Me.LabelX4)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionNCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionGCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionMCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionFCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionLCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionECheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionKCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionDCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionJCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionCCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionICheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionBCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionHCheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.CriterionACheckBox)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5N)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5G)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5M)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5F)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5L)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5E)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5K)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5D)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5J)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5C)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5I)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5B)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5H)
        Me.SuperTabControlPanel4.Controls.Add(Me.txt_C5A)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        SuperTabLinearGradientColorTable2.Colors = New System.Drawing.Color() {System.Drawing.Color.White}
        SuperTabPanelItemColorTable2.Background = SuperTabLinearGradientColorTable2
        SuperTabPanelColorTable2.Default = SuperTabPanelItemColorTable2
        Me.SuperTabControlPanel4.PanelColor = SuperTabPanelColorTable2
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(738, 360)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX4.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(190, Byte), Integer))
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Location = New System.Drawing.Point(0, 0)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(738, 26)
        Me.LabelX4.TabIndex = 2
        Me.LabelX4.Text = "C. 인 지 기 능"
        '
        'CriterionNCheckBox
        '
        '
        '
        '
        Me.CriterionNCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionNCheckBox.Location = New System.Drawing.Point(346, 285)
        Me.CriterionNCheckBox.Name = "CriterionNCheckBox"
        Me.CriterionNCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionNCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionNCheckBox.TabIndex = 1
        Me.CriterionNCheckBox.Tag = "C-5-N"
        Me.CriterionNCheckBox.Text = "배회"
        '
        'CriterionGCheckBox
        '
        '
        '
        '
        Me.CriterionGCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionGCheckBox.Location = New System.Drawing.Point(10, 285)
        Me.CriterionGCheckBox.Name = "CriterionGCheckBox"
        Me.CriterionGCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionGCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionGCheckBox.TabIndex = 1
        Me.CriterionGCheckBox.Tag = "C-5-G"
        Me.CriterionGCheckBox.Text = "무감동/무관심"
        '
        'CriterionMCheckBox
        '
        '
        '
        '
        Me.CriterionMCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionMCheckBox.Location = New System.Drawing.Point(346, 244)
        Me.CriterionMCheckBox.Name = "CriterionMCheckBox"
        Me.CriterionMCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionMCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionMCheckBox.TabIndex = 1
        Me.CriterionMCheckBox.Tag = "C-5-M"
        Me.CriterionMCheckBox.Text = "케어에 대한" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "저항"
        '
        'CriterionFCheckBox
        '
        '
        '
        '
        Me.CriterionFCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionFCheckBox.Location = New System.Drawing.Point(10, 244)
        Me.CriterionFCheckBox.Name = "CriterionFCheckBox"
        Me.CriterionFCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionFCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionFCheckBox.TabIndex = 1
        Me.CriterionFCheckBox.Tag = "C-5-F"
        Me.CriterionFCheckBox.Text = "들뜬기분/다행감"
        '
        'CriterionLCheckBox
        '
        '
        '
        '
        Me.CriterionLCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionLCheckBox.Location = New System.Drawing.Point(346, 203)
        Me.CriterionLCheckBox.Name = "CriterionLCheckBox"
        Me.CriterionLCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionLCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionLCheckBox.TabIndex = 1
        Me.CriterionLCheckBox.Tag = "C-5-L"
        Me.CriterionLCheckBox.Text = "식욕/식습관의 변화"
        '
        'CriterionECheckBox
        '
        '
        '
        '
        Me.CriterionECheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionECheckBox.Location = New System.Drawing.Point(10, 203)
        Me.CriterionECheckBox.Name = "CriterionECheckBox"
        Me.CriterionECheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionECheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionECheckBox.TabIndex = 1
        Me.CriterionECheckBox.Tag = "C-5-E"
        Me.CriterionECheckBox.Text = "불안"
        '
        'CriterionKCheckBox
        '
        '
        '
        '
        Me.CriterionKCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionKCheckBox.Location = New System.Drawing.Point(346, 162)
        Me.CriterionKCheckBox.Name = "CriterionKCheckBox"
        Me.CriterionKCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionKCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionKCheckBox.TabIndex = 1
        Me.CriterionKCheckBox.Tag = "C-5-K"
        Me.CriterionKCheckBox.Text = "수면/야간행동"
        '
        'CriterionDCheckBox
        '
        '
        '
        '
        Me.CriterionDCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionDCheckBox.Location = New System.Drawing.Point(10, 162)
        Me.CriterionDCheckBox.Name = "CriterionDCheckBox"
        Me.CriterionDCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionDCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionDCheckBox.TabIndex = 1
        Me.CriterionDCheckBox.Tag = "C-5-D"
        Me.CriterionDCheckBox.Text = "우울/낙담"
        '
        'CriterionJCheckBox
        '
        '
        '
        '
        Me.CriterionJCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionJCheckBox.Location = New System.Drawing.Point(346, 112)
        Me.CriterionJCheckBox.Name = "CriterionJCheckBox"
        Me.CriterionJCheckBox.Size = New System.Drawing.Size(100, 50)
        Me.CriterionJCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionJCheckBox.TabIndex = 1
        Me.CriterionJCheckBox.Tag = "C-5-J"
        Me.CriterionJCheckBox.Text = "이상운동증상또는" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "반복적 행동"
        '
        'CriterionCCheckBox
        '
        '
        '
        '
        Me.CriterionCCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionCCheckBox.Location = New System.Drawing.Point(10, 121)
        Me.CriterionCCheckBox.Name = "CriterionCCheckBox"
        Me.CriterionCCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionCCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionCCheckBox.TabIndex = 1
        Me.CriterionCCheckBox.Tag = "C-5-C"
        Me.CriterionCCheckBox.Text = "초조/공격성"
        '
        'CriterionICheckBox
        '
        '
        '
        '
        Me.CriterionICheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionICheckBox.Location = New System.Drawing.Point(346, 80)
        Me.CriterionICheckBox.Name = "CriterionICheckBox"
        Me.CriterionICheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionICheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionICheckBox.TabIndex = 1
        Me.CriterionICheckBox.Tag = "C-5-I"
        Me.CriterionICheckBox.Text = "과민/불안정"
        '
        'CriterionBCheckBox
        '
        '
        '
        '
        Me.CriterionBCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionBCheckBox.Location = New System.Drawing.Point(10, 80)
        Me.CriterionBCheckBox.Name = "CriterionBCheckBox"
        Me.CriterionBCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionBCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionBCheckBox.TabIndex = 1
        Me.CriterionBCheckBox.Tag = "C-5-B"
        Me.CriterionBCheckBox.Text = "환각"
        '
        'CriterionHCheckBox
        '
        '
        '
        '
        Me.CriterionHCheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionHCheckBox.Location = New System.Drawing.Point(346, 39)
        Me.CriterionHCheckBox.Name = "CriterionHCheckBox"
        Me.CriterionHCheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionHCheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionHCheckBox.TabIndex = 1
        Me.CriterionHCheckBox.Tag = "C-5-H"
        Me.CriterionHCheckBox.Text = "탈억제"
        '
        'CriterionACheckBox
        '
        '
        '
        '
        Me.CriterionACheckBox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CriterionACheckBox.Location = New System.Drawing.Point(10, 39)
        Me.CriterionACheckBox.Name = "CriterionACheckBox"
        Me.CriterionACheckBox.Size = New System.Drawing.Size(100, 35)
        Me.CriterionACheckBox.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CriterionACheckBox.TabIndex = 1
        Me.CriterionACheckBox.Tag = "C-5-A"
        Me.CriterionACheckBox.Text = "망상"
        '
        'txt_C5N
        '
        '
        '
        '
        Me.txt_C5N.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5N.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5N.Enabled = False
        Me.txt_C5N.Location = New System.Drawing.Point(448, 282)
        Me.txt_C5N.Name = "txt_C5N"
        Me.txt_C5N.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5N.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5N.TabIndex = 0
        Me.txt_C5N.Tag = "C-5-N"
        '
        'txt_C5G
        '
        '
        '
        '
        Me.txt_C5G.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5G.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5G.Enabled = False
        Me.txt_C5G.Location = New System.Drawing.Point(112, 282)
        Me.txt_C5G.Name = "txt_C5G"
        Me.txt_C5G.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5G.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5G.TabIndex = 0
        Me.txt_C5G.Tag = "C-5-G"
        '
        'txt_C5M
        '
        '
        '
        '
        Me.txt_C5M.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5M.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5M.Enabled = False
        Me.txt_C5M.Location = New System.Drawing.Point(448, 241)
        Me.txt_C5M.Name = "txt_C5M"
        Me.txt_C5M.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5M.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5M.TabIndex = 0
        Me.txt_C5M.Tag = "C-5-M"
        '
        'txt_C5F
        '
        '
        '
        '
        Me.txt_C5F.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5F.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5F.Enabled = False
        Me.txt_C5F.Location = New System.Drawing.Point(112, 241)
        Me.txt_C5F.Name = "txt_C5F"
        Me.txt_C5F.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5F.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5F.TabIndex = 0
        Me.txt_C5F.Tag = "C-5-F"
        '
        'txt_C5L
        '
        '
        '
        '
        Me.txt_C5L.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5L.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5L.Enabled = False
        Me.txt_C5L.Location = New System.Drawing.Point(448, 200)
        Me.txt_C5L.Name = "txt_C5L"
        Me.txt_C5L.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5L.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5L.TabIndex = 0
        Me.txt_C5L.Tag = "C-5-L"
        '
        'txt_C5E
        '
        '
        '
        '
        Me.txt_C5E.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5E.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5E.Enabled = False
        Me.txt_C5E.Location = New System.Drawing.Point(112, 200)
        Me.txt_C5E.Name = "txt_C5E"
        Me.txt_C5E.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5E.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5E.TabIndex = 0
        Me.txt_C5E.Tag = "C-5-E"
        '
        'txt_C5K
        '
        '
        '
        '
        Me.txt_C5K.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5K.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5K.Enabled = False
        Me.txt_C5K.Location = New System.Drawing.Point(448, 159)
        Me.txt_C5K.Name = "txt_C5K"
        Me.txt_C5K.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5K.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5K.TabIndex = 0
        Me.txt_C5K.Tag = "C-5-K"
        '
        'txt_C5D
        '
        '
        '
        '
        Me.txt_C5D.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5D.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5D.Enabled = False
        Me.txt_C5D.Location = New System.Drawing.Point(112, 159)
        Me.txt_C5D.Name = "txt_C5D"
        Me.txt_C5D.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5D.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5D.TabIndex = 0
        Me.txt_C5D.Tag = "C-5-D"
        '
        'txt_C5J
        '
        '
        '
        '
        Me.txt_C5J.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5J.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5J.Enabled = False
        Me.txt_C5J.Location = New System.Drawing.Point(448, 118)
        Me.txt_C5J.Name = "txt_C5J"
        Me.txt_C5J.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5J.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5J.TabIndex = 0
        Me.txt_C5J.Tag = "C-5-J"
        '
        'txt_C5C
        '
        '
        '
        '
        Me.txt_C5C.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5C.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5C.Enabled = False
        Me.txt_C5C.Location = New System.Drawing.Point(112, 118)
        Me.txt_C5C.Name = "txt_C5C"
        Me.txt_C5C.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5C.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5C.TabIndex = 0
        Me.txt_C5C.Tag = "C-5-C"
        '
        'txt_C5I
        '
        '
        '
        '
        Me.txt_C5I.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5I.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5I.Enabled = False
        Me.txt_C5I.Location = New System.Drawing.Point(448, 77)
        Me.txt_C5I.Name = "txt_C5I"
        Me.txt_C5I.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5I.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5I.TabIndex = 0
        Me.txt_C5I.Tag = "C-5-I"
        '
        'txt_C5B
        '
        '
        '
        '
        Me.txt_C5B.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5B.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5B.Enabled = False
        Me.txt_C5B.Location = New System.Drawing.Point(112, 77)
        Me.txt_C5B.Name = "txt_C5B"
        Me.txt_C5B.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5B.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5B.TabIndex = 0
        Me.txt_C5B.Tag = "C-5-B"
        '
        'txt_C5H
        '
        '
        '
        '
        Me.txt_C5H.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5H.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5H.Enabled = False
        Me.txt_C5H.Location = New System.Drawing.Point(448, 36)
        Me.txt_C5H.Name = "txt_C5H"
        Me.txt_C5H.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5H.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5H.TabIndex = 0
        Me.txt_C5H.Tag = "C-5-H"
        '
        'txt_C5A
        '
        '
        '
        '
        Me.txt_C5A.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_C5A.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_C5A.Enabled = False
        Me.txt_C5A.Location = New System.Drawing.Point(112, 36)
        Me.txt_C5A.Name = "txt_C5A"
        Me.txt_C5A.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_C5A.Size = New System.Drawing.Size(220, 40)
        Me.txt_C5A.TabIndex = 0
        Me.txt_C5A.Tag = "C-5-A"
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "C.인지"
        '
        'SuperTabControlPanel6
        '
        Me.SuperTabControlPanel6.Controls.Add(Me.lblBigo)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupBox2)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupBox1)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupTwoLabel)
        Me.SuperTabControlPanel6.Controls.Add(Me.LabelX12)
        Me.SuperTabControlPanel6.Controls.Add(Me.GroupTwoSpread)
        Me.SuperTabControlPanel6.Controls.Add(Me.txt_Bigo)
        Me.SuperTabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel6.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel6.Name = "SuperTabControlPanel6"
        SuperTabLinearGradientColorTable3.Colors = New System.Drawing.Color() {System.Drawing.Color.White}
        SuperTabPanelItemColorTable3.Background = SuperTabLinearGradientColorTable3
        SuperTabPanelColorTable3.Default = SuperTabPanelItemColorTable3
        Me.SuperTabControlPanel6.PanelColor = SuperTabPanelColorTable3
        Me.SuperTabControlPanel6.Size = New System.Drawing.Size(738, 360)
        Me.SuperTabControlPanel6.TabIndex = 0
        Me.SuperTabControlPanel6.TabItem = Me.SuperTabItem8
        '
        'lblBigo
        '
        Me.lblBigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(190, Byte), Integer))
        '
        '
        '
        Me.lblBigo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblBigo.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblBigo.FontBold = True
        Me.lblBigo.ForeColor = System.Drawing.Color.Navy
        Me.lblBigo.Location = New System.Drawing.Point(2, 213)
        Me.lblBigo.Name = "lblBigo"
        Me.lblBigo.Size = New System.Drawing.Size(735, 26)
        Me.lblBigo.TabIndex = 30
        Me.lblBigo.Text = "비 고"
        Me.lblBigo.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optE2_1)
        Me.GroupBox2.Controls.Add(Me.optE2_0)
        Me.GroupBox2.Location = New System.Drawing.Point(248, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(183, 42)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "소변조절"
        '
        'optE2_1
        '
        Me.optE2_1.AutoSize = True
        '
        '
        '
        Me.optE2_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optE2_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optE2_1.Location = New System.Drawing.Point(92, 17)
        Me.optE2_1.Name = "optE2_1"
        Me.optE2_1.Size = New System.Drawing.Size(76, 18)
        Me.optE2_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optE2_1.TabIndex = 1
        Me.optE2_1.Text = "조절못함"
        '
        'optE2_0
        '
        Me.optE2_0.AutoSize = True
        '
        '
        '
        Me.optE2_0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optE2_0.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optE2_0.Location = New System.Drawing.Point(15, 17)
        Me.optE2_0.Name = "optE2_0"
        Me.optE2_0.Size = New System.Drawing.Size(64, 18)
        Me.optE2_0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optE2_0.TabIndex = 2
        Me.optE2_0.Text = "조절함"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optE1_1)
        Me.GroupBox1.Controls.Add(Me.optE1_0)
        Me.GroupBox1.Location = New System.Drawing.Point(45, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(183, 42)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "대변조절"
        '
        'optE1_1
        '
        Me.optE1_1.AutoSize = True
        '
        '
        '
        Me.optE1_1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optE1_1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optE1_1.Location = New System.Drawing.Point(101, 18)
        Me.optE1_1.Name = "optE1_1"
        Me.optE1_1.Size = New System.Drawing.Size(76, 18)
        Me.optE1_1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optE1_1.TabIndex = 0
        Me.optE1_1.Text = "조절못함"
        '
        'optE1_0
        '
        Me.optE1_0.AutoSize = True
        '
        '
        '
        Me.optE1_0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.optE1_0.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optE1_0.Location = New System.Drawing.Point(15, 18)
        Me.optE1_0.Name = "optE1_0"
        Me.optE1_0.Size = New System.Drawing.Size(64, 18)
        Me.optE1_0.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.optE1_0.TabIndex = 0
        Me.optE1_0.Text = "조절함"
        '
        'GroupTwoLabel
        '
        Me.GroupTwoLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupTwoLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(190, Byte), Integer))
        '
        '
        '
        Me.GroupTwoLabel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupTwoLabel.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.GroupTwoLabel.FontBold = True
        Me.GroupTwoLabel.ForeColor = System.Drawing.Color.Navy
        Me.GroupTwoLabel.Location = New System.Drawing.Point(2, 78)
        Me.GroupTwoLabel.Name = "GroupTwoLabel"
        Me.GroupTwoLabel.Size = New System.Drawing.Size(735, 26)
        Me.GroupTwoLabel.TabIndex = 27
        Me.GroupTwoLabel.Text = "G. 건 강 상 태"
        Me.GroupTwoLabel.Visible = False
        '
        'LabelX12
        '
        Me.LabelX12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX12.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(190, Byte), Integer))
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX12.FontBold = True
        Me.LabelX12.ForeColor = System.Drawing.Color.Navy
        Me.LabelX12.Location = New System.Drawing.Point(2, 2)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(735, 26)
        Me.LabelX12.TabIndex = 26
        Me.LabelX12.Text = "E. 배 설 기 능"
        '
        'GroupTwoSpread
        '
        Me.GroupTwoSpread.AccessibleDescription = ""
        Me.GroupTwoSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.GroupTwoSpread.Location = New System.Drawing.Point(43, 112)
        Me.GroupTwoSpread.Name = "GroupTwoSpread"
        Me.GroupTwoSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprG2_Sheet1})
        Me.GroupTwoSpread.Size = New System.Drawing.Size(664, 96)
        Me.GroupTwoSpread.TabIndex = 25
        Me.GroupTwoSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.GroupTwoSpread.Visible = False
        '
        'sprG2_Sheet1
        '
        Me.sprG2_Sheet1.Reset()
        Me.sprG2_Sheet1.SheetName = "Sheet1"
        Me.sprG2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprG2_Sheet1.OperationsStyle
        '
        Me.sprG2_Sheet1.ColumnCount = 4
        Me.sprG2_Sheet1.RowCount = 3
        Me.sprG2_Sheet1.Cells.Get(0, 0).Value = "a. 경미한 통증"
        Me.sprG2_Sheet1.Cells.Get(1, 0).Value = "b. 중증도의 통증"
        Me.sprG2_Sheet1.Cells.Get(2, 0).Value = "c. 격렬하거나 참을수 없는 통증"
        '
        'sprG2_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.sprG2_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        '
        'sprG2_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprG2_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprG2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "항목"
        Me.sprG2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "통증없음"
        Me.sprG2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "통증은 있으나 매일은 아님"
        Me.sprG2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "매일 통증이 있음"
        '
        'sprG2_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.sprG2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprG2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprG2_Sheet1.Columns.Get(0).Label = "항목"
        Me.sprG2_Sheet1.Columns.Get(0).Locked = True
        Me.sprG2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(0).Width = 271.0!
        Me.sprG2_Sheet1.Columns.Get(1).CellType = CheckBoxCellType7
        Me.sprG2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(1).Label = "통증없음"
        Me.sprG2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(1).Width = 94.0!
        Me.sprG2_Sheet1.Columns.Get(2).CellType = CheckBoxCellType8
        Me.sprG2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(2).Label = "통증은 있으나 매일은 아님"
        Me.sprG2_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(2).Width = 173.0!
        Me.sprG2_Sheet1.Columns.Get(3).CellType = CheckBoxCellType9
        Me.sprG2_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(3).Label = "매일 통증이 있음"
        Me.sprG2_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprG2_Sheet1.Columns.Get(3).Width = 121.0!
        '
        'sprG2_Sheet1.DefaultStyle
        '
        Me.sprG2_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.DefaultStyle.Locked = False
        '
        'sprG2_Sheet1.FilterBar.DefaultStyle
        '
        Me.sprG2_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.FilterBar.DefaultStyle.Locked = False
        '
        'sprG2_Sheet1.FilterBarHeaderStyle
        '
        Me.sprG2_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprG2_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprG2_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprG2_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '
        'sprG2_Sheet1.RowHeader.Columns.Default
        '
        Me.sprG2_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprG2_Sheet1.RowHeader.DefaultStyle
        '
        Me.sprG2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprG2_Sheet1.RowHeader.Visible = False
        Me.sprG2_Sheet1.Rows.Get(0).Height = 24.0!
        Me.sprG2_Sheet1.Rows.Get(1).Height = 24.0!
        Me.sprG2_Sheet1.Rows.Get(2).Height = 24.0!
        Me.sprG2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprG2_Sheet1.SheetCornerStyle.Locked = False
        Me.sprG2_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprG2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txt_Bigo
        '
        '
        '
        '
        Me.txt_Bigo.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txt_Bigo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Bigo.Location = New System.Drawing.Point(43, 245)
        Me.txt_Bigo.Name = "txt_Bigo"
        Me.txt_Bigo.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b1\'bc\'b8\'b2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.2262" &
    "1}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs18\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txt_Bigo.Size = New System.Drawing.Size(664, 106)
        Me.txt_Bigo.TabIndex = 17
        Me.txt_Bigo.Tag = "C-5-N"
        Me.txt_Bigo.Visible = False
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel6
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "E.배설/G.건강"
        '
        'btnGetLtcdrg
        '
        Me.btnGetLtcdrg.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGetLtcdrg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetLtcdrg.Appearance.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetLtcdrg.Appearance.Options.UseFont = True
        Me.btnGetLtcdrg.ImageOptions.Image = CType(ComponentResourceManager1.GetObject("btnGetLtcdrg.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGetLtcdrg.Location = New System.Drawing.Point(567, 146)
        Me.btnGetLtcdrg.Name = "btnGetLtcdrg"
        Me.btnGetLtcdrg.Size = New System.Drawing.Size(141, 22)
        Me.btnGetLtcdrg.TabIndex = 2
        Me.btnGetLtcdrg.Text = "점검표기록 가져오기"
        '
        'InspectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnGetLtcdrg)
        Me.Controls.Add(Me.sTab_ldrg)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "InspectionForm"
        Me.Size = New System.Drawing.Size(738, 533)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        CType(Me.sTab_ldrg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sTab_ldrg.ResumeLayout(False)
        Me.SuperTabControlPanel5.ResumeLayout(False)
        CType(Me.sprD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprD_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.SuperTabControlPanel6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GroupTwoSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprG2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
