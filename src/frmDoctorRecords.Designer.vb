Partial Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.chkSetFont = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnCode = New DevComponents.DotNetBar.ButtonX()
        Me.btnSymp = New DevComponents.DotNetBar.ButtonX()
        Me.btn한영 = New DevComponents.DotNetBar.ButtonX()
        Me.chkAll = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNode = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnFont = New DevComponents.DotNetBar.ButtonX()
        Me.dtiTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRightClick = New System.Windows.Forms.ContextMenuStrip()
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImportant = New System.Windows.Forms.ContextMenuStrip()
        Me.중요기록체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.중요기록체크취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.변경이력확인 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlHisSet = New DevComponents.DotNetBar.PanelEx()
        Me.PnlText = New DevComponents.DotNetBar.PanelEx()
        Me.txtProgress = New DevComponents.DotNetBar.Controls.RichTextBoxEx()
        Me.lblSelected = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbFontStyle = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkImportant = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnBold = New DevComponents.DotNetBar.ButtonItem()
        Me.btnItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.btnUnderline = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStrike = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.cpBackColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.iiFontSize = New DevComponents.Editors.IntegerInput()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlList = New DevComponents.DotNetBar.PanelEx()
        Me.sprHis = New FarPoint.Win.Spread.FpSpread()
        Me.sprHis_과거내역 = New FarPoint.Win.Spread.SheetView()
        Me.sprHis_약속조회 = New FarPoint.Win.Spread.SheetView()
        Me.sprHis_진료실약속조회 = New FarPoint.Win.Spread.SheetView()
        Me.pnlPastYmd = New System.Windows.Forms.Panel()
        Me.sprHisYmd1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprHisYmd1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.mtxtPastYmd = New System.Windows.Forms.MaskedTextBox()
        Me.tabMain = New DevComponents.DotNetBar.TabStrip()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.tab_History = New DevComponents.DotNetBar.TabItem()
        Me.tab_CodeList = New DevComponents.DotNetBar.TabItem()
        Me.tab_JinchalList = New DevComponents.DotNetBar.TabItem()
        Me.pnlTop.SuspendLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuRightClick.SuspendLayout()
        Me.mnuImportant.SuspendLayout()
        Me.PnlText.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        CType(Me.iiFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlList.SuspendLayout()
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHis_과거내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHis_약속조회, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHis_진료실약속조회, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPastYmd.SuspendLayout()
        CType(Me.sprHisYmd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHisYmd1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.SuspendLayout()
        'pnlTop
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.pnlTop.Controls.Add(Me.chkSetFont)
        Me.pnlTop.Controls.Add(Me.btnCode)
        Me.pnlTop.Controls.Add(Me.btnSymp)
        Me.pnlTop.Controls.Add(Me.btn한영)
        Me.pnlTop.Controls.Add(Me.chkAll)
        Me.pnlTop.Controls.Add(Me.chkNode)
        Me.pnlTop.Controls.Add(Me.btnFont)
        Me.pnlTop.Controls.Add(Me.dtiTime)
        Me.pnlTop.Controls.Add(Me.dtiYmd)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(785, 33)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 37
        'chkSetFont
        Me.chkSetFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSetFont.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSetFont.Location = New System.Drawing.Point(310, 3)
        Me.chkSetFont.Name = "chkSetFont"
        Me.chkSetFont.Size = New System.Drawing.Size(71, 30)
        Me.chkSetFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.chkSetFont.TabIndex = 24
        Me.chkSetFont.Text = "설정폰트적용"
        'btnCode
        Me.btnCode.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCode.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCode.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCode.Location = New System.Drawing.Point(461, 3)
        Me.btnCode.Name = "btnCode"
        Me.btnCode.Size = New System.Drawing.Size(35, 28)
        Me.btnCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnCode.TabIndex = 14
        Me.btnCode.Text = "코드"
        'btnSymp
        Me.btnSymp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSymp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSymp.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSymp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSymp.Location = New System.Drawing.Point(497, 3)
        Me.btnSymp.Name = "btnSymp"
        Me.btnSymp.Size = New System.Drawing.Size(35, 28)
        Me.btnSymp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnSymp.TabIndex = 15
        Me.btnSymp.Text = "증상"
        'btn한영
        Me.btn한영.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn한영.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn한영.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btn한영.Location = New System.Drawing.Point(535, 2)
        Me.btn한영.Name = "btn한영"
        Me.btn한영.Size = New System.Drawing.Size(39, 29)
        Me.btn한영.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btn한영.SymbolColor = System.Drawing.Color.Black
        Me.btn한영.SymbolSize = 11.0!
        Me.btn한영.TabIndex = 23
        Me.btn한영.Text = "한/영"
        'chkAll
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkAll.Location = New System.Drawing.Point(387, 1)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(76, 18)
        Me.chkAll.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.chkAll.TabIndex = 19
        Me.chkAll.Text = "전체보기"
        'chkNode
        Me.chkNode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNode.AutoSize = True
        Me.chkNode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNode.Location = New System.Drawing.Point(387, 17)
        Me.chkNode.Name = "chkNode"
        Me.chkNode.Size = New System.Drawing.Size(76, 18)
        Me.chkNode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.chkNode.TabIndex = 21
        Me.chkNode.Text = "내역풀림"
        'btnFont
        Me.btnFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFont.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnFont.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnFont.Location = New System.Drawing.Point(575, 2)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(39, 29)
        Me.btnFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnFont.SymbolColor = System.Drawing.Color.Black
        Me.btnFont.SymbolSize = 11.0!
        Me.btnFont.TabIndex = 20
        Me.btnFont.Text = "Font" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "저장"
        'dtiTime
        Me.dtiTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtiTime.CustomFormat = "HH:mm"
        Me.dtiTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiTime.IsPopupCalendarOpen = False
        Me.dtiTime.Location = New System.Drawing.Point(190, 6)
        Me.dtiTime.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiTime.MonthCalendar.ClearButtonVisible = True
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiTime.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.DisplayMonth = New Date(2017, 11, 1, 0, 0, 0, 0)
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime.Name = "dtiTime"
        Me.dtiTime.Size = New System.Drawing.Size(59, 21)
        Me.dtiTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.dtiTime.TabIndex = 18
        Me.dtiTime.Value = New Date(2017, 11, 20, 11, 33, 27, 0)
        Me.dtiTime.WatermarkAlignment = DevComponents.Editors.eTextAlignment.Near
        'dtiYmd
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(69, 6)
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2017, 11, 1, 0, 0, 0, 0)
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(118, 21)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.dtiYmd.TabIndex = 16
        Me.dtiYmd.Value = New Date(2017, 11, 20, 10, 21, 31, 0)
        'LabelX1
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(11, 7)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 17
        Me.LabelX1.Text = "기록일자"
        'btnSave
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnSave.Location = New System.Drawing.Point(615, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(55, 29)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnSave.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0C7)
        Me.btnSave.SymbolColor = System.Drawing.Color.RoyalBlue
        Me.btnSave.SymbolSize = 12.0!
        Me.btnSave.TabIndex = 11
        Me.btnSave.Text = "저장"
        'btnDelete
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnDelete.Location = New System.Drawing.Point(671, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(55, 29)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnDelete.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF014)
        Me.btnDelete.SymbolColor = System.Drawing.Color.Crimson
        Me.btnDelete.SymbolSize = 12.0!
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "삭제"
        'btnCancel
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCancel.Location = New System.Drawing.Point(727, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 29)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.btnCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 12.0!
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "취소"
        'mnuRightClick
        Me.mnuRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCancel, Me.ToolStripSeparator1, Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.mnuDel})
        Me.mnuRightClick.Name = "mnuRightClick"
        Me.mnuRightClick.Size = New System.Drawing.Size(190, 120)
        Me.mnuRightClick.Text = "메뉴"
        'mnuCancel
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(189, 22)
        Me.mnuCancel.Text = "실행취소(&U)    Ctrl+Z"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(186, 6)
        'mnuCut
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(189, 22)
        Me.mnuCut.Text = "잘라내기(&T)    Ctrl+X"
        'mnuCopy
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(189, 22)
        Me.mnuCopy.Text = "복사(&C)          Ctrl+C"
        'mnuPaste
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(189, 22)
        Me.mnuPaste.Text = "붙여넣기(&P)    Ctrl+V"
        'mnuDel
        Me.mnuDel.Name = "mnuDel"
        Me.mnuDel.Size = New System.Drawing.Size(189, 22)
        Me.mnuDel.Text = "삭제(&D)          Del"
        'mnuImportant
        Me.mnuImportant.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.중요기록체크, Me.중요기록체크취소, Me.변경이력확인})
        Me.mnuImportant.Name = "mnuImportant"
        Me.mnuImportant.Size = New System.Drawing.Size(175, 70)
        '중요기록체크
        Me.중요기록체크.Name = "중요기록체크"
        Me.중요기록체크.Size = New System.Drawing.Size(174, 22)
        Me.중요기록체크.Text = "중요기록 체크"
        '중요기록체크취소
        Me.중요기록체크취소.Name = "중요기록체크취소"
        Me.중요기록체크취소.Size = New System.Drawing.Size(174, 22)
        Me.중요기록체크취소.Text = "중요기록 체크취소"
        '변경이력확인
        Me.변경이력확인.Name = "변경이력확인"
        Me.변경이력확인.Size = New System.Drawing.Size(174, 22)
        Me.변경이력확인.Text = "변경 이력 확인"
        'pnlHisSet
        Me.pnlHisSet.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlHisSet.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.pnlHisSet.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlHisSet.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHisSet.Location = New System.Drawing.Point(0, 33)
        Me.pnlHisSet.Name = "pnlHisSet"
        Me.pnlHisSet.Size = New System.Drawing.Size(785, 24)
        Me.pnlHisSet.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlHisSet.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlHisSet.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlHisSet.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlHisSet.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlHisSet.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlHisSet.Style.GradientAngle = 90
        Me.pnlHisSet.TabIndex = 77
        Me.pnlHisSet.Visible = False
        'PnlText
        Me.PnlText.CanvasColor = System.Drawing.SystemColors.Control
        Me.PnlText.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.PnlText.Controls.Add(Me.txtProgress)
        Me.PnlText.Controls.Add(Me.lblSelected)
        Me.PnlText.Controls.Add(Me.PanelEx2)
        Me.PnlText.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlText.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlText.Location = New System.Drawing.Point(413, 57)
        Me.PnlText.Name = "PnlText"
        Me.PnlText.Size = New System.Drawing.Size(372, 435)
        Me.PnlText.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlText.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PnlText.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.PnlText.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PnlText.Style.GradientAngle = 90
        Me.PnlText.TabIndex = 88
        Me.PnlText.Text = "PanelEx1"
        'txtProgress
        Me.txtProgress.BackgroundStyle.Class = "RichTextBoxBorder"
        Me.txtProgress.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtProgress.ContextMenuStrip = Me.mnuRightClick
        Me.txtProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProgress.EnableAutoDragDrop = True
        Me.txtProgress.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.txtProgress.Location = New System.Drawing.Point(0, 44)
        Me.txtProgress.Name = "txtProgress"
        Me.txtProgress.Rtf = "{\rtf1\ansi\ansicpg949\deff0\nouicompat\deflang1033\deflangfe1042{\fonttbl{\f0\fn" &
    "il\fcharset129 \'b5\'b8\'bf\'f2;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.26100}\viewkind" &
    "4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs20\lang1042\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtProgress.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtProgress.Size = New System.Drawing.Size(372, 391)
        Me.txtProgress.TabIndex = 24
        'lblSelected
        Me.lblSelected.AutoSize = True
        Me.lblSelected.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSelected.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSelected.ForeColor = System.Drawing.Color.Blue
        Me.lblSelected.Location = New System.Drawing.Point(0, 28)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.Size = New System.Drawing.Size(15, 16)
        Me.lblSelected.TabIndex = 21
        Me.lblSelected.Text = " "
        'PanelEx2
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.PanelEx2.Controls.Add(Me.cmbFontStyle)
        Me.PanelEx2.Controls.Add(Me.chkImportant)
        Me.PanelEx2.Controls.Add(Me.ItemPanel1)
        Me.PanelEx2.Controls.Add(Me.iiFontSize)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(372, 28)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 0
        'cmbFontStyle
        Me.cmbFontStyle.DisplayMember = "Text"
        Me.cmbFontStyle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbFontStyle.FormattingEnabled = True
        Me.cmbFontStyle.ItemHeight = 15
        Me.cmbFontStyle.Location = New System.Drawing.Point(48, 4)
        Me.cmbFontStyle.Name = "cmbFontStyle"
        Me.cmbFontStyle.Size = New System.Drawing.Size(99, 21)
        Me.cmbFontStyle.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.cmbFontStyle.TabIndex = 0
        'chkImportant
        Me.chkImportant.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImportant.AutoSize = True
        Me.chkImportant.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkImportant.Location = New System.Drawing.Point(3, 6)
        Me.chkImportant.Name = "chkImportant"
        Me.chkImportant.Size = New System.Drawing.Size(51, 18)
        Me.chkImportant.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.chkImportant.TabIndex = 20
        Me.chkImportant.Text = "중요"
        Me.chkImportant.TextColor = System.Drawing.Color.OrangeRed
        'ItemPanel1
        Me.ItemPanel1.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.DragDropSupport = True
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnBold, Me.btnItalic, Me.btnUnderline, Me.btnStrike, Me.btnTextColor, Me.cpBackColor})
        Me.ItemPanel1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel1.Location = New System.Drawing.Point(204, 4)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(161, 21)
        Me.ItemPanel1.TabIndex = 13
        Me.ItemPanel1.Text = "ItemPanel1"
        'btnBold
        Me.btnBold.Name = "btnBold"
        Me.btnBold.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF032)
        Me.btnBold.SymbolSize = 10.0!
        'btnItalic
        Me.btnItalic.Name = "btnItalic"
        Me.btnItalic.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF033)
        Me.btnItalic.SymbolSize = 10.0!
        'btnUnderline
        Me.btnUnderline.Name = "btnUnderline"
        Me.btnUnderline.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0CD)
        Me.btnUnderline.SymbolSize = 10.0!
        'btnStrike
        Me.btnStrike.Name = "btnStrike"
        Me.btnStrike.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF0CC)
        Me.btnStrike.SymbolSize = 10.0!
        'btnTextColor
        Me.btnTextColor.AutoExpandOnClick = True
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.btnTextColor.ShowSubItems = False
        Me.btnTextColor.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF1FC)
        Me.btnTextColor.SymbolSize = 10.0!
        'cpBackColor
        Me.cpBackColor.AutoExpandOnClick = True
        Me.cpBackColor.Name = "cpBackColor"
        Me.cpBackColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.cpBackColor.ShowSubItems = False
        Me.cpBackColor.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF14B)
        Me.cpBackColor.SymbolSize = 11.0!
        'iiFontSize
        Me.iiFontSize.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiFontSize.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.iiFontSize.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiFontSize.Location = New System.Drawing.Point(149, 4)
        Me.iiFontSize.MaxValue = 100
        Me.iiFontSize.MinValue = 1
        Me.iiFontSize.Name = "iiFontSize"
        Me.iiFontSize.ShowUpDown = True
        Me.iiFontSize.Size = New System.Drawing.Size(52, 21)
        Me.iiFontSize.TabIndex = 3
        Me.iiFontSize.Value = 9
        'Splitter1
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(411, 57)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(2, 435)
        Me.Splitter1.TabIndex = 89
        Me.Splitter1.TabStop = False
        'pnlList
        Me.pnlList.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlList.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.pnlList.Controls.Add(Me.sprHis)
        Me.pnlList.Controls.Add(Me.pnlPastYmd)
        Me.pnlList.Controls.Add(Me.tabMain)
        Me.pnlList.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlList.Location = New System.Drawing.Point(0, 57)
        Me.pnlList.Name = "pnlList"
        Me.pnlList.Size = New System.Drawing.Size(411, 435)
        Me.pnlList.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlList.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.pnlList.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.pnlList.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.pnlList.Style.GradientAngle = 90
        Me.pnlList.TabIndex = 93
        Me.pnlList.Text = "PanelEx2"
        'sprHis
        Me.sprHis.AccessibleDescription = "sprHis, 약속조회, Row 0, Column 0"
        Me.sprHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHis.Location = New System.Drawing.Point(106, 25)
        Me.sprHis.Name = "sprHis"
        Me.sprHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHis_과거내역, Me.sprHis_약속조회, Me.sprHis_진료실약속조회})
        Me.sprHis.Size = New System.Drawing.Size(305, 410)
        Me.sprHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprHis.TabIndex = 30
        Me.sprHis.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
        Me.sprHis.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprHis.ActiveSheetIndex = 1
        'sprHis_과거내역
        Me.sprHis_과거내역.Reset()
        Me.sprHis_과거내역.SheetName = "과거내역"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprHis_과거내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHis_과거내역.ColumnCount = 3
        Me.sprHis_과거내역.RowCount = 1
        Me.sprHis_과거내역.RowHeader.ColumnCount = 0
        Me.sprHis_과거내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHis_과거내역.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprHis_과거내역.ColumnHeader.Cells.Get(0, 1).Value = "작성일자"
        Me.sprHis_과거내역.ColumnHeader.Cells.Get(0, 2).Value = "작성자"
        Me.sprHis_과거내역.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.Columns.Get(0).Label = "C"
        Me.sprHis_과거내역.Columns.Get(0).Tag = "C"
        Me.sprHis_과거내역.Columns.Get(0).Width = 20.0!
        Me.sprHis_과거내역.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHis_과거내역.Columns.Get(1).Label = "작성일자"
        Me.sprHis_과거내역.Columns.Get(1).Locked = True
        Me.sprHis_과거내역.Columns.Get(1).Tag = "작성일자"
        Me.sprHis_과거내역.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_과거내역.Columns.Get(1).Width = 110.0!
        Me.sprHis_과거내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_과거내역.Columns.Get(2).Label = "작성자"
        Me.sprHis_과거내역.Columns.Get(2).Locked = True
        Me.sprHis_과거내역.Columns.Get(2).Tag = "작성자"
        Me.sprHis_과거내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_과거내역.Columns.Get(2).Width = 243.0!
        Me.sprHis_과거내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.DefaultStyle.Locked = False
        Me.sprHis_과거내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHis_과거내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.FilterBar.DefaultStyle.Locked = False
        Me.sprHis_과거내역.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHis_과거내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.FilterBarHeaderStyle.Locked = False
        Me.sprHis_과거내역.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHis_과거내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.Protect = True
        Me.sprHis_과거내역.RowHeader.Columns.Default.Resizable = False
        Me.sprHis_과거내역.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.RowHeader.DefaultStyle.Locked = False
        Me.sprHis_과거내역.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHis_과거내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_과거내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_과거내역.SheetCornerStyle.Locked = False
        Me.sprHis_과거내역.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHis_과거내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_과거내역.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_과거내역.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat)
        Me.sprHis_과거내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'sprHis_약속조회
        Me.sprHis_약속조회.Reset()
        Me.sprHis_약속조회.SheetName = "약속조회"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprHis_약속조회.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHis_약속조회.ColumnCount = 6
        Me.sprHis_약속조회.RowCount = 1
        Me.sprHis_약속조회.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHis_약속조회.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 2).Value = " "
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 4).Value = "이름"
        Me.sprHis_약속조회.ColumnHeader.Cells.Get(0, 5).Value = "내용"
        Me.sprHis_약속조회.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(0).Label = " "
        Me.sprHis_약속조회.Columns.Get(0).Tag = "대"
        Me.sprHis_약속조회.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(0).Width = 9.0!
        Me.sprHis_약속조회.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(1).Label = " "
        Me.sprHis_약속조회.Columns.Get(1).Tag = "중"
        Me.sprHis_약속조회.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(1).Width = 9.0!
        Me.sprHis_약속조회.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(2).Label = " "
        Me.sprHis_약속조회.Columns.Get(2).Tag = "소"
        Me.sprHis_약속조회.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(2).Width = 9.0!
        Me.sprHis_약속조회.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(3).Label = "코드"
        Me.sprHis_약속조회.Columns.Get(3).Locked = True
        Me.sprHis_약속조회.Columns.Get(3).Tag = "코드"
        Me.sprHis_약속조회.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(4).Label = "이름"
        Me.sprHis_약속조회.Columns.Get(4).Locked = True
        Me.sprHis_약속조회.Columns.Get(4).Tag = "이름"
        Me.sprHis_약속조회.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_약속조회.Columns.Get(5).Label = "내용"
        Me.sprHis_약속조회.Columns.Get(5).Locked = True
        Me.sprHis_약속조회.Columns.Get(5).Tag = "내용"
        Me.sprHis_약속조회.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_약속조회.Columns.Get(5).Width = 250.0!
        Me.sprHis_약속조회.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.DefaultStyle.Locked = False
        Me.sprHis_약속조회.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHis_약속조회.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.FilterBar.DefaultStyle.Locked = False
        Me.sprHis_약속조회.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHis_약속조회.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.FilterBarHeaderStyle.Locked = False
        Me.sprHis_약속조회.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHis_약속조회.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.Protect = True
        Me.sprHis_약속조회.RowHeader.Columns.Default.Resizable = False
        Me.sprHis_약속조회.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.RowHeader.DefaultStyle.Locked = False
        Me.sprHis_약속조회.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHis_약속조회.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_약속조회.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_약속조회.SheetCornerStyle.Locked = False
        Me.sprHis_약속조회.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHis_약속조회.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_약속조회.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_약속조회.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'sprHis_진료실약속조회
        Me.sprHis_진료실약속조회.Reset()
        Me.sprHis_진료실약속조회.SheetName = "진료실약속조회"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprHis_진료실약속조회.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHis_진료실약속조회.ColumnCount = 4
        Me.sprHis_진료실약속조회.RowCount = 1
        Me.sprHis_진료실약속조회.ActiveColumnIndex = 1
        Me.sprHis_진료실약속조회.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHis_진료실약속조회.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprHis_진료실약속조회.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprHis_진료실약속조회.ColumnHeader.Cells.Get(0, 2).Value = "이름"
        Me.sprHis_진료실약속조회.ColumnHeader.Cells.Get(0, 3).Value = "내용"
        Me.sprHis_진료실약속조회.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_진료실약속조회.Columns.Get(0).Label = " "
        Me.sprHis_진료실약속조회.Columns.Get(0).Locked = False
        Me.sprHis_진료실약속조회.Columns.Get(0).Tag = ""
        Me.sprHis_진료실약속조회.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_진료실약속조회.Columns.Get(0).Width = 26.0!
        Me.sprHis_진료실약속조회.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_진료실약속조회.Columns.Get(1).Label = "코드"
        Me.sprHis_진료실약속조회.Columns.Get(1).Locked = True
        Me.sprHis_진료실약속조회.Columns.Get(1).Tag = "코드"
        Me.sprHis_진료실약속조회.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_진료실약속조회.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_진료실약속조회.Columns.Get(2).Label = "이름"
        Me.sprHis_진료실약속조회.Columns.Get(2).Locked = True
        Me.sprHis_진료실약속조회.Columns.Get(2).Tag = "이름"
        Me.sprHis_진료실약속조회.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_진료실약속조회.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHis_진료실약속조회.Columns.Get(3).Label = "내용"
        Me.sprHis_진료실약속조회.Columns.Get(3).Locked = True
        Me.sprHis_진료실약속조회.Columns.Get(3).Tag = "내용"
        Me.sprHis_진료실약속조회.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprHis_진료실약속조회.Columns.Get(3).Width = 250.0!
        Me.sprHis_진료실약속조회.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.DefaultStyle.Locked = False
        Me.sprHis_진료실약속조회.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.Locked = False
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.Locked = False
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.Protect = True
        Me.sprHis_진료실약속조회.RowHeader.Columns.Default.Resizable = False
        Me.sprHis_진료실약속조회.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.Locked = False
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHis_진료실약속조회.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHis_진료실약속조회.SheetCornerStyle.Locked = False
        Me.sprHis_진료실약속조회.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprHis_진료실약속조회.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHis_진료실약속조회.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHis_진료실약속조회.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'pnlPastYmd
        Me.pnlPastYmd.Controls.Add(Me.sprHisYmd1)
        Me.pnlPastYmd.Controls.Add(Me.mtxtPastYmd)
        Me.pnlPastYmd.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPastYmd.Location = New System.Drawing.Point(0, 25)
        Me.pnlPastYmd.Name = "pnlPastYmd"
        Me.pnlPastYmd.Size = New System.Drawing.Size(106, 410)
        Me.pnlPastYmd.TabIndex = 29
        Me.pnlPastYmd.Visible = False
        'sprHisYmd1
        Me.sprHisYmd1.AccessibleDescription = ""
        Me.sprHisYmd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHisYmd1.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprHisYmd1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHisYmd1.HorizontalScrollBar.Name = ""
        Me.sprHisYmd1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprHisYmd1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprHisYmd1.Location = New System.Drawing.Point(0, 21)
        Me.sprHisYmd1.Name = "sprHisYmd1"
        Me.sprHisYmd1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHisYmd1_Sheet1})
        Me.sprHisYmd1.Size = New System.Drawing.Size(106, 389)
        Me.sprHisYmd1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprHisYmd1.TabIndex = 16
        'sprHisYmd1_Sheet1
        Me.sprHisYmd1_Sheet1.Reset()
        Me.sprHisYmd1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprHisYmd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHisYmd1_Sheet1.ColumnCount = 1
        Me.sprHisYmd1_Sheet1.RowCount = 1
        Me.sprHisYmd1_Sheet1.RowHeader.ColumnCount = 0
        Me.sprHisYmd1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprHisYmd1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "과거일자"
        Me.sprHisYmd1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Label = "과거일자"
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Locked = True
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Tag = "과거일자"
        Me.sprHisYmd1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHisYmd1_Sheet1.Columns.Get(0).Width = 85.0!
        Me.sprHisYmd1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHisYmd1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprHisYmd1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHisYmd1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHisYmd1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprHisYmd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        'mtxtPastYmd
        Me.mtxtPastYmd.Dock = System.Windows.Forms.DockStyle.Top
        Me.mtxtPastYmd.Location = New System.Drawing.Point(0, 0)
        Me.mtxtPastYmd.Mask = "####-##-##"
        Me.mtxtPastYmd.Name = "mtxtPastYmd"
        Me.mtxtPastYmd.Size = New System.Drawing.Size(106, 21)
        Me.mtxtPastYmd.TabIndex = 0
        Me.mtxtPastYmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'tabMain
        Me.tabMain.AutoSelectAttachedControl = True
        Me.tabMain.CanReorderTabs = True
        Me.tabMain.CloseButtonVisible = True
        Me.tabMain.Controls.Add(Me.cmbJinchal)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTab = Me.tab_History
        Me.tabMain.Size = New System.Drawing.Size(411, 25)
        Me.tabMain.Style = DevComponents.DotNetBar.eTabStripStyle.VS2010
        Me.tabMain.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Top
        Me.tabMain.TabIndex = 8
        Me.tabMain.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLineFixed
        Me.tabMain.Tabs.Add(Me.tab_History)
        Me.tabMain.Tabs.Add(Me.tab_CodeList)
        Me.tabMain.Tabs.Add(Me.tab_JinchalList)
        Me.tabMain.Text = "TabStrip1"
        'cmbJinchal
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 15
        Me.cmbJinchal.Location = New System.Drawing.Point(245, 2)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(99, 21)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2016
        Me.cmbJinchal.TabIndex = 1
        'tab_History
        Me.tab_History.Name = "tab_History"
        Me.tab_History.Text = "과거내역"
        'tab_CodeList
        Me.tab_CodeList.Name = "tab_CodeList"
        Me.tab_CodeList.Text = "약속조회"
        'tab_JinchalList
        Me.tab_JinchalList.Name = "tab_JinchalList"
        Me.tab_JinchalList.Text = "진료실약속조회"
        'frmDoctorRecords
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlList)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.PnlText)
        Me.Controls.Add(Me.pnlHisSet)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmDoctorRecords"
        Me.Size = New System.Drawing.Size(785, 492)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuRightClick.ResumeLayout(False)
        Me.mnuImportant.ResumeLayout(False)
        Me.PnlText.ResumeLayout(False)
        Me.PnlText.PerformLayout()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.iiFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlList.ResumeLayout(False)
        CType(Me.sprHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHis_과거내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHis_약속조회, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHis_진료실약속조회, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPastYmd.ResumeLayout(False)
        Me.pnlPastYmd.PerformLayout()
        CType(Me.sprHisYmd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHisYmd1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
