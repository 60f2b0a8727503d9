Partial Class frmCalendar
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle1_1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder3 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)), False, False)
        Dim ComplexBorder1_1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(0, FarPoint.Win.ComplexBorderSideStyle)))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.opt_er = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.SwBtn_Hanbang = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.opt_We = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_Ib = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btn_toDay = New DevComponents.DotNetBar.ButtonX()
        Me.DateSelector = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.CalendarSpread = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Cal_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenuBar1 = New DevComponents.DotNetBar.ContextMenuBar()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_CalList = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_DayDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG2 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG3 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG4 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG5 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG6 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG7 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG8 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG9 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_ChojaeG10 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnChojaeB = New DevComponents.DotNetBar.ButtonItem()
        Me.btnChojaeC = New DevComponents.DotNetBar.ButtonItem()
        Me.btnChojaeD = New DevComponents.DotNetBar.ButtonItem()
        Me.btnChojaeE = New DevComponents.DotNetBar.ButtonItem()
        Me.PulverizeButton = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPulv0 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn감염X = New DevComponents.DotNetBar.ButtonItem()
        Me.btn감염X취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelEx1.SuspendLayout()
        CType(Me.DateSelector, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalendarSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Cal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Controls.Add(Me.opt_er)
        Me.PanelEx1.Controls.Add(Me.SwBtn_Hanbang)
        Me.PanelEx1.Controls.Add(Me.opt_We)
        Me.PanelEx1.Controls.Add(Me.opt_Ib)
        Me.PanelEx1.Controls.Add(Me.btn_toDay)
        Me.PanelEx1.Controls.Add(Me.DateSelector)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(347, 60)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 245
        '
        'opt_er
        '
        Me.opt_er.AutoSize = True
        Me.opt_er.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_er.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_er.Location = New System.Drawing.Point(126, 28)
        Me.opt_er.Name = "opt_er"
        Me.opt_er.Size = New System.Drawing.Size(51, 18)
        Me.opt_er.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.opt_er.TabIndex = 9
        Me.opt_er.Text = "응급"
        '
        'SwBtn_Hanbang
        '
        Me.SwBtn_Hanbang.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SwBtn_Hanbang.Location = New System.Drawing.Point(297, 3)
        Me.SwBtn_Hanbang.Name = "SwBtn_Hanbang"
        Me.SwBtn_Hanbang.OffText = "양방"
        Me.SwBtn_Hanbang.OnText = "한방"
        Me.SwBtn_Hanbang.Size = New System.Drawing.Size(38, 22)
        Me.SwBtn_Hanbang.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.SwBtn_Hanbang.SwitchWidth = 10
        Me.SwBtn_Hanbang.TabIndex = 8
        '
        'opt_We
        '
        Me.opt_We.AutoSize = True
        Me.opt_We.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_We.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_We.Checked = True
        Me.opt_We.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt_We.CheckValue = "Y"
        Me.opt_We.Location = New System.Drawing.Point(69, 28)
        Me.opt_We.Name = "opt_We"
        Me.opt_We.Size = New System.Drawing.Size(51, 18)
        Me.opt_We.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.opt_We.TabIndex = 6
        Me.opt_We.Text = "외래"
        '
        'opt_Ib
        '
        Me.opt_Ib.AutoSize = True
        Me.opt_Ib.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Ib.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Ib.Location = New System.Drawing.Point(8, 28)
        Me.opt_Ib.Name = "opt_Ib"
        Me.opt_Ib.Size = New System.Drawing.Size(51, 18)
        Me.opt_Ib.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.opt_Ib.TabIndex = 7
        Me.opt_Ib.Text = "입원"
        '
        'btn_toDay
        '
        Me.btn_toDay.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_toDay.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_toDay.Location = New System.Drawing.Point(247, 4)
        Me.btn_toDay.Name = "btn_toDay"
        Me.btn_toDay.Size = New System.Drawing.Size(44, 23)
        Me.btn_toDay.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.btn_toDay.TabIndex = 5
        Me.btn_toDay.Text = "현재일"
        '
        'DateSelector
        '
        Me.DateSelector.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateSelector.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateSelector.ButtonCustom.Symbol = ChrW(&HF054)
        Me.DateSelector.ButtonCustom.Visible = True
        Me.DateSelector.ButtonCustom2.Symbol = ChrW(&HF053)
        Me.DateSelector.ButtonCustom2.Visible = True
        Me.DateSelector.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateSelector.ButtonDropDown.Visible = True
        Me.DateSelector.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.DateSelector.Format = DevComponents.Editors.eDateTimePickerFormat.Long
        Me.DateSelector.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.DateSelector.IsPopupCalendarOpen = False
        Me.DateSelector.Location = New System.Drawing.Point(4, 5)
        Me.DateSelector.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateSelector.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DateSelector.MonthCalendar.ClearButtonVisible = True
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DateSelector.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateSelector.MonthCalendar.DisplayMonth = New Date(2017, 10, 1, 0, 0, 0, 0)
        Me.DateSelector.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DateSelector.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DateSelector.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DateSelector.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateSelector.MonthCalendar.TodayButtonVisible = True
        Me.DateSelector.Name = "DateSelector"
        Me.DateSelector.Size = New System.Drawing.Size(241, 21)
        Me.DateSelector.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.DateSelector.TabIndex = 2
        Me.DateSelector.Value = New Date(2017, 10, 26, 10, 29, 56, 0)
        '
        'CalendarSpread
        '
        Me.CalendarSpread.AccessibleDescription = "CalendarSpread, Sheet1, Row 0, Column 0, "
        Me.CalendarSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CalendarSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CalendarSpread.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        Me.CalendarSpread.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.CalendarSpread.HorizontalScrollBar.Name = ""
        Me.CalendarSpread.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer4
        Me.CalendarSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.CalendarSpread.Location = New System.Drawing.Point(0, 60)
        Me.CalendarSpread.Name = "CalendarSpread"
        Me.ContextMenuBar1.SetContextMenuEx(Me.CalendarSpread, Me.ButtonItem1)
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Font = Nothing
        EnhancedColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer6"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle1.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType1.FormatString = ""
        NamedStyle2.CellType = FilterBarCellType1
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.Renderer = FilterBarCellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Font = Nothing
        EnhancedColumnHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer5"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle3.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle4.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.Renderer = EnhancedCornerRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.SystemColors.Window
        NamedStyle6.CellType = GeneralCellType1
        NamedStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle6.Renderer = GeneralCellType1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.CalendarSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Cal_Sheet1})
        Me.CalendarSpread.Size = New System.Drawing.Size(347, 149)
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle3
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle1
        SpreadSkin1.CornerDefaultStyle = NamedStyle5
        SpreadSkin1.DefaultStyle = NamedStyle6
        SpreadSkin1.FilterBarDefaultStyle = NamedStyle2
        NamedStyle1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle1_1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1_1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1_1.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle1_1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.FilterBarHeaderDefaultStyle = NamedStyle1_1
        SpreadSkin1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin2"
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle4
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin1.ForeColor = System.Drawing.Color.Black
        StatusBarSkin1.Name = "Office2007"
        StatusBarSkin1.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin1.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin1.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin1.StatusBarSkin = StatusBarSkin1
        Me.CalendarSpread.Skin = SpreadSkin1
        Me.CalendarSpread.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6})
        Me.CalendarSpread.TabIndex = 249
        Me.CalendarSpread.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.CalendarSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'spr_Cal_Sheet1
        '
        Me.spr_Cal_Sheet1.Reset()
        Me.spr_Cal_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Cal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Cal_Sheet1.ColumnCount = 15
        Me.spr_Cal_Sheet1.RowCount = 6
        Me.spr_Cal_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_Cal_Sheet1.Cells.Get(0, 1).Border = ComplexBorder2
        Me.spr_Cal_Sheet1.Cells.Get(0, 2).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(0, 3).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 4).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 5).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 6).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 7).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 8).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 9).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 10).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 11).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 12).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(0, 13).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(0, 14).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(0, 14).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(0, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(1, 1).Border = ComplexBorder2
        Me.spr_Cal_Sheet1.Cells.Get(1, 2).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(1, 3).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 4).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 5).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 6).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 7).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 8).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 9).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 10).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 11).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 12).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(1, 13).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(1, 14).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(1, 14).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(1, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(2, 1).Border = ComplexBorder2
        Me.spr_Cal_Sheet1.Cells.Get(2, 2).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(2, 3).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 4).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 5).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 6).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 7).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 8).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 9).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 10).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 11).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 12).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(2, 13).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(2, 14).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(2, 14).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(2, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(3, 1).Border = ComplexBorder2
        Me.spr_Cal_Sheet1.Cells.Get(3, 2).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(3, 3).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 4).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 5).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 6).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 7).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 8).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 9).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 10).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 11).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 12).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(3, 13).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(3, 14).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(3, 14).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(3, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(4, 1).Border = ComplexBorder2
        Me.spr_Cal_Sheet1.Cells.Get(4, 2).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(4, 3).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 4).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 5).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 6).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 7).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 8).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 9).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 10).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 11).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 12).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(4, 13).Border = ComplexBorder4
        Me.spr_Cal_Sheet1.Cells.Get(4, 14).Border = ComplexBorder3
        Me.spr_Cal_Sheet1.Cells.Get(4, 14).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(4, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Cells.Get(5, 1).Border = ComplexBorder5
        Me.spr_Cal_Sheet1.Cells.Get(5, 2).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 2).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Cells.Get(5, 3).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 3).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 3).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 4).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 4).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 4).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 5).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 5).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 5).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 6).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 6).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 6).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 7).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 7).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 7).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 8).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 8).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 8).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 9).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 9).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 9).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 10).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 10).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 10).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 11).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 11).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 11).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 12).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 12).Font = Nothing
        Me.spr_Cal_Sheet1.Cells.Get(5, 12).ForeColor = System.Drawing.Color.Black
        Me.spr_Cal_Sheet1.Cells.Get(5, 13).Border = ComplexBorder7
        Me.spr_Cal_Sheet1.Cells.Get(5, 14).Border = ComplexBorder6
        Me.spr_Cal_Sheet1.Cells.Get(5, 14).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.spr_Cal_Sheet1.Cells.Get(5, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = Nothing
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.Red
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "일"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = Nothing
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Red
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "월"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "월"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "화"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "화"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 7).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "수"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "수"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "목"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "목"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 11).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "금"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "금"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 13).ColumnSpan = 2
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 13).Font = Nothing
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 13).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "토"
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 14).Font = Nothing
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "토"
        Me.spr_Cal_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.Columns.Get(0).Visible = False
        Me.spr_Cal_Sheet1.Columns.Get(1).Border = ComplexBorder1_1
        Me.spr_Cal_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(22, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.spr_Cal_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(1).Label = "일"
        Me.spr_Cal_Sheet1.Columns.Get(1).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(1).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(2).Border = ComplexBorder1_1
        Me.spr_Cal_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(2).Label = "일"
        Me.spr_Cal_Sheet1.Columns.Get(2).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(2).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(3).Label = "월"
        Me.spr_Cal_Sheet1.Columns.Get(3).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(4).Label = "월"
        Me.spr_Cal_Sheet1.Columns.Get(4).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(4).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(5).Label = "화"
        Me.spr_Cal_Sheet1.Columns.Get(5).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(6).Label = "화"
        Me.spr_Cal_Sheet1.Columns.Get(6).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(6).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(7).Label = "수"
        Me.spr_Cal_Sheet1.Columns.Get(7).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(7).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(8).Label = "수"
        Me.spr_Cal_Sheet1.Columns.Get(8).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(8).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(9).Label = "목"
        Me.spr_Cal_Sheet1.Columns.Get(9).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(9).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(10).Label = "목"
        Me.spr_Cal_Sheet1.Columns.Get(10).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(10).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(11).Label = "금"
        Me.spr_Cal_Sheet1.Columns.Get(11).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(11).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(12).Label = "금"
        Me.spr_Cal_Sheet1.Columns.Get(12).Locked = True
        Me.spr_Cal_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(12).Width = 18.0!
        Me.spr_Cal_Sheet1.Columns.Get(13).Font = New System.Drawing.Font("돋움", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.spr_Cal_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Cal_Sheet1.Columns.Get(13).Label = "토"
        Me.spr_Cal_Sheet1.Columns.Get(13).Locked = False
        Me.spr_Cal_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(13).Width = 31.0!
        Me.spr_Cal_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.Blue
        Me.spr_Cal_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(14).Label = "토"
        Me.spr_Cal_Sheet1.Columns.Get(14).Locked = False
        Me.spr_Cal_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.Columns.Get(14).Width = 18.0!
        Me.spr_Cal_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.DefaultStyle.Locked = True
        Me.spr_Cal_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_Cal_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Cal_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_Cal_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.spr_Cal_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Cal_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.RowHeader.Visible = False
        Me.spr_Cal_Sheet1.Rows.Get(0).Height = 23.0!
        Me.spr_Cal_Sheet1.Rows.Get(1).Height = 23.0!
        Me.spr_Cal_Sheet1.Rows.Get(2).Height = 23.0!
        Me.spr_Cal_Sheet1.Rows.Get(3).Height = 23.0!
        Me.spr_Cal_Sheet1.Rows.Get(4).Height = 23.0!
        Me.spr_Cal_Sheet1.Rows.Get(5).Height = 23.0!
        Me.spr_Cal_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.spr_Cal_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Cal_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Cal_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Cal_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Cal_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Cal_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_Cal_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.spr_Cal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ContextMenuBar1
        '
        Me.ContextMenuBar1.AntiAlias = True
        Me.ContextMenuBar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.ContextMenuBar1.IsMaximized = False
        Me.ContextMenuBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1})
        Me.ContextMenuBar1.Location = New System.Drawing.Point(39, 101)
        Me.ContextMenuBar1.Name = "ContextMenuBar1"
        Me.ContextMenuBar1.Size = New System.Drawing.Size(135, 27)
        Me.ContextMenuBar1.Stretch = True
        Me.ContextMenuBar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ContextMenuBar1.TabIndex = 253
        Me.ContextMenuBar1.TabStop = False
        Me.ContextMenuBar1.Text = "ContextMenuBar1"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.AutoExpandOnClick = True
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_CalList, Me.btn_DayDelete, Me.btn_ChojaeG1, Me.btn_ChojaeG2, Me.btn_ChojaeG3, Me.btn_ChojaeG4, Me.btn_ChojaeG5, Me.btn_ChojaeG6, Me.btn_ChojaeG7, Me.btn_ChojaeG8, Me.btn_ChojaeG9, Me.btn_ChojaeG10, Me.btnChojaeB, Me.btnChojaeC, Me.btnChojaeD, Me.btnChojaeE, Me.PulverizeButton, Me.btnPulv0, Me.btn감염X, Me.btn감염X취소})
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'btn_CalList
        '
        Me.btn_CalList.Name = "btn_CalList"
        Me.btn_CalList.Text = "달력보기"
        '
        'btn_DayDelete
        '
        Me.btn_DayDelete.BeginGroup = True
        Me.btn_DayDelete.Name = "btn_DayDelete"
        Me.btn_DayDelete.Text = "삭제"
        '
        'btn_ChojaeG1
        '
        Me.btn_ChojaeG1.BeginGroup = True
        Me.btn_ChojaeG1.Name = "btn_ChojaeG1"
        Me.btn_ChojaeG1.Tag = "1"
        Me.btn_ChojaeG1.Text = "일반평시"
        '
        'btn_ChojaeG2
        '
        Me.btn_ChojaeG2.Name = "btn_ChojaeG2"
        Me.btn_ChojaeG2.Tag = "2"
        Me.btn_ChojaeG2.Text = "일반야간"
        '
        'btn_ChojaeG3
        '
        Me.btn_ChojaeG3.Name = "btn_ChojaeG3"
        Me.btn_ChojaeG3.Tag = "3"
        Me.btn_ChojaeG3.Text = "ICU평시"
        '
        'btn_ChojaeG4
        '
        Me.btn_ChojaeG4.Name = "btn_ChojaeG4"
        Me.btn_ChojaeG4.Tag = "4"
        Me.btn_ChojaeG4.Text = "ICU야간"
        '
        'btn_ChojaeG5
        '
        Me.btn_ChojaeG5.Name = "btn_ChojaeG5"
        Me.btn_ChojaeG5.Tag = "5"
        Me.btn_ChojaeG5.Text = "격리(일반)"
        '
        'btn_ChojaeG6
        '
        Me.btn_ChojaeG6.Name = "btn_ChojaeG6"
        Me.btn_ChojaeG6.Tag = "6"
        Me.btn_ChojaeG6.Text = "격리(음압)"
        '
        'btn_ChojaeG7
        '
        Me.btn_ChojaeG7.Name = "btn_ChojaeG7"
        Me.btn_ChojaeG7.Tag = "7"
        Me.btn_ChojaeG7.Text = "외박"
        '
        'btn_ChojaeG8
        '
        Me.btn_ChojaeG8.Name = "btn_ChojaeG8"
        Me.btn_ChojaeG8.Tag = "8"
        Me.btn_ChojaeG8.Text = "무료입원"
        '
        'btn_ChojaeG9
        '
        Me.btn_ChojaeG9.Name = "btn_ChojaeG9"
        Me.btn_ChojaeG9.Tag = "9"
        Me.btn_ChojaeG9.Text = "협의진찰"
        '
        'btn_ChojaeG10
        '
        Me.btn_ChojaeG10.Name = "btn_ChojaeG10"
        Me.btn_ChojaeG10.Tag = "A"
        Me.btn_ChojaeG10.Text = "낮병동"
        '
        'btnChojaeB
        '
        Me.btnChojaeB.Name = "btnChojaeB"
        Me.btnChojaeB.Tag = "B"
        Me.btnChojaeB.Text = "무료입원(입원료만)"
        '
        'btnChojaeC
        '
        Me.btnChojaeC.Name = "btnChojaeC"
        Me.btnChojaeC.Tag = "C"
        Me.btnChojaeC.Text = "ICU(신생아)"
        Me.btnChojaeC.Visible = False
        '
        'btnChojaeD
        '
        Me.btnChojaeD.Name = "btnChojaeD"
        Me.btnChojaeD.Tag = "D"
        Me.btnChojaeD.Text = "ICU(소아)"
        Me.btnChojaeD.Visible = False
        '
        'btnChojaeE
        '
        Me.btnChojaeE.Name = "btnChojaeE"
        Me.btnChojaeE.Tag = "E"
        Me.btnChojaeE.Text = "임종실"
        Me.btnChojaeE.Visible = False
        '
        'PulverizeButton
        '
        Me.PulverizeButton.BeginGroup = True
        Me.PulverizeButton.Name = "PulverizeButton"
        Me.PulverizeButton.Text = "가루약설정"
        '
        'btnPulv0
        '
        Me.btnPulv0.Name = "btnPulv0"
        Me.btnPulv0.Text = "가루약설정취소"
        '
        'btn감염X
        '
        Me.btn감염X.BeginGroup = True
        Me.btn감염X.Name = "btn감염X"
        Me.btn감염X.Text = "감염예방관리료 산정안함"
        '
        'btn감염X취소
        '
        Me.btn감염X취소.Name = "btn감염X취소"
        Me.btn감염X취소.Text = "감염예방관리료 산정안함취소"
        '
        'frmCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(347, 209)
        Me.Controls.Add(Me.ContextMenuBar1)
        Me.Controls.Add(Me.CalendarSpread)
        Me.Controls.Add(Me.PanelEx1)
        Me.Name = "frmCalendar"
        Me.Text = "frmCalendar"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.DateSelector, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalendarSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Cal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
