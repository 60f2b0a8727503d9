Partial Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    '참고: 다음 프로시저는 Visual Basic 디자이너에 필요합니다.
    '수정하려면 Visual Basic 디자이너를 사용하십시오.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim DateTimeCellType4 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTreatment))
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblSymd = New System.Windows.Forms.Label()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblData = New System.Windows.Forms.Panel()
        Me.cmbNurse = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbShift = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblNusre = New System.Windows.Forms.Label()
        Me.lblShift = New System.Windows.Forms.Label()
        Me.pnlSave = New System.Windows.Forms.Panel()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.lblHis = New System.Windows.Forms.Panel()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnHis = New DevComponents.DotNetBar.ButtonX()
        Me.btnData = New DevComponents.DotNetBar.ButtonX()
        Me.TreatmentSpread = New FarPoint.Win.Spread.FpSpread()
        Me.sprNsTp_당일내역 = New FarPoint.Win.Spread.SheetView()
        Me.sprNsTp_과거력 = New FarPoint.Win.Spread.SheetView()
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        Me.lblData.SuspendLayout()
        Me.pnlSave.SuspendLayout()
        Me.lblHis.SuspendLayout()
        CType(Me.TreatmentSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNsTp_당일내역, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNsTp_과거력, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtiSymd
        '
        Me.dtiSymd.AllowEmptyState = False
        '
        '
        '
        Me.dtiSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiSymd.ButtonDropDown.Visible = True
        Me.dtiSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        '
        '
        '
        Me.dtiSymd.IsPopupCalendarOpen = False
        Me.dtiSymd.Location = New System.Drawing.Point(36, 3)
        '
        '
        '
        '
        '
        '
        Me.dtiSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiSymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.DisplayMonth = New Date(2018, 11, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtiSymd.Name = "dtiSymd"
        Me.dtiSymd.Size = New System.Drawing.Size(124, 21)
        Me.dtiSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtiSymd.TabIndex = 66
        '
        'dtiEymd
        '
        Me.dtiEymd.AllowEmptyState = False
        '
        '
        '
        Me.dtiEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiEymd.ButtonDropDown.Visible = True
        Me.dtiEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        '
        '
        '
        Me.dtiEymd.IsPopupCalendarOpen = False
        Me.dtiEymd.Location = New System.Drawing.Point(166, 3)
        '
        '
        '
        '
        '
        '
        Me.dtiEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiEymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.DisplayMonth = New Date(2018, 11, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtiEymd.Name = "dtiEymd"
        Me.dtiEymd.Size = New System.Drawing.Size(124, 21)
        Me.dtiEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtiEymd.TabIndex = 67
        '
        'lblSymd
        '
        Me.lblSymd.AutoSize = True
        Me.lblSymd.Location = New System.Drawing.Point(5, 7)
        Me.lblSymd.Name = "lblSymd"
        Me.lblSymd.Size = New System.Drawing.Size(29, 12)
        Me.lblSymd.TabIndex = 70
        Me.lblSymd.Text = "일자"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.lblData)
        Me.pnlTop.Controls.Add(Me.pnlSave)
        Me.pnlTop.Controls.Add(Me.lblHis)
        Me.pnlTop.Controls.Add(Me.btnHis)
        Me.pnlTop.Controls.Add(Me.btnData)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1134, 27)
        Me.pnlTop.TabIndex = 71
        '
        'lblData
        '
        Me.lblData.BackColor = System.Drawing.Color.Transparent
        Me.lblData.Controls.Add(Me.cmbNurse)
        Me.lblData.Controls.Add(Me.cmbShift)
        Me.lblData.Controls.Add(Me.lblNusre)
        Me.lblData.Controls.Add(Me.lblShift)
        Me.lblData.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblData.Location = New System.Drawing.Point(276, 0)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(350, 27)
        Me.lblData.TabIndex = 75
        '
        'cmbNurse
        '
        Me.cmbNurse.DisplayMember = "Text"
        Me.cmbNurse.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbNurse.FormattingEnabled = True
        Me.cmbNurse.ItemHeight = 15
        Me.cmbNurse.Location = New System.Drawing.Point(46, 3)
        Me.cmbNurse.Name = "cmbNurse"
        Me.cmbNurse.Size = New System.Drawing.Size(121, 21)
        Me.cmbNurse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbNurse.TabIndex = 66
        '
        'cmbShift
        '
        Me.cmbShift.DisplayMember = "Text"
        Me.cmbShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbShift.FormattingEnabled = True
        Me.cmbShift.ItemHeight = 15
        Me.cmbShift.Location = New System.Drawing.Point(224, 3)
        Me.cmbShift.Name = "cmbShift"
        Me.cmbShift.Size = New System.Drawing.Size(121, 21)
        Me.cmbShift.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbShift.TabIndex = 67
        '
        'lblNusre
        '
        Me.lblNusre.AutoSize = True
        Me.lblNusre.Location = New System.Drawing.Point(4, 7)
        Me.lblNusre.Name = "lblNusre"
        Me.lblNusre.Size = New System.Drawing.Size(41, 12)
        Me.lblNusre.TabIndex = 68
        Me.lblNusre.Text = "간호사"
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.Location = New System.Drawing.Point(171, 7)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(53, 12)
        Me.lblShift.TabIndex = 69
        Me.lblShift.Text = "근무시간"
        '
        'pnlSave
        '
        Me.pnlSave.BackColor = System.Drawing.Color.Transparent
        Me.pnlSave.Controls.Add(Me.btnDelete)
        Me.pnlSave.Controls.Add(Me.btnSave)
        Me.pnlSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSave.Location = New System.Drawing.Point(626, 0)
        Me.pnlSave.Name = "pnlSave"
        Me.pnlSave.Size = New System.Drawing.Size(157, 27)
        Me.pnlSave.TabIndex = 74
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.BackColor = System.Drawing.Color.DarkRed
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDelete.Location = New System.Drawing.Point(80, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 20)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnDelete.TabIndex = 73
        Me.btnDelete.Text = "삭제"
        Me.btnDelete.TextColor = System.Drawing.Color.White
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(2, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 20)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnSave.TabIndex = 72
        Me.btnSave.Text = "저장"
        Me.btnSave.TextColor = System.Drawing.Color.White
        '
        'lblHis
        '
        Me.lblHis.Controls.Add(Me.btnSearch)
        Me.lblHis.Controls.Add(Me.dtiSymd)
        Me.lblHis.Controls.Add(Me.dtiEymd)
        Me.lblHis.Controls.Add(Me.lblSymd)
        Me.lblHis.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblHis.Location = New System.Drawing.Point(783, 0)
        Me.lblHis.Name = "lblHis"
        Me.lblHis.Size = New System.Drawing.Size(351, 27)
        Me.lblHis.TabIndex = 73
        Me.lblHis.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnSearch.Location = New System.Drawing.Point(291, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(56, 21)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnSearch.TabIndex = 71
        Me.btnSearch.Text = "조회"
        '
        'btnHis
        '
        Me.btnHis.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnHis.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnHis.Location = New System.Drawing.Point(82, 3)
        Me.btnHis.Name = "btnHis"
        Me.btnHis.Size = New System.Drawing.Size(75, 22)
        Me.btnHis.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnHis.TabIndex = 1
        Me.btnHis.Text = "과거력"
        '
        'btnData
        '
        Me.btnData.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnData.Checked = True
        Me.btnData.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnData.Location = New System.Drawing.Point(3, 3)
        Me.btnData.Name = "btnData"
        Me.btnData.Size = New System.Drawing.Size(75, 22)
        Me.btnData.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnData.TabIndex = 0
        Me.btnData.Text = "자료입력"
        '
        'TreatmentSpread
        '
        Me.TreatmentSpread.AccessibleDescription = "TreatmentSpread, 당일내역, Row 0, Column 0, "
        Me.TreatmentSpread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreatmentSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreatmentSpread.EditModeReplace = True
        Me.TreatmentSpread.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.TreatmentSpread.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.TreatmentSpread.HorizontalScrollBar.Name = ""
        Me.TreatmentSpread.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.TreatmentSpread.Location = New System.Drawing.Point(0, 27)
        Me.TreatmentSpread.Name = "TreatmentSpread"
        Me.TreatmentSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNsTp_당일내역, Me.sprNsTp_과거력})
        Me.TreatmentSpread.Size = New System.Drawing.Size(1134, 542)
        Me.TreatmentSpread.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.TreatmentSpread.TabIndex = 72
        Me.TreatmentSpread.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.TreatmentSpread.ActiveSheetIndex = 1
        Me.TreatmentSpread.SetViewportTopRow(1, 0, 2)
        Me.TreatmentSpread.SetActiveViewport(1, -1, 0)
        '
        'sprNsTp_당일내역
        '
        Me.sprNsTp_당일내역.Reset()
        Me.sprNsTp_당일내역.SheetName = "당일내역"
        '관련정보 설정
        Me.sprNsTp_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNsTp_당일내역.ColumnCount = 16
        Me.sprNsTp_당일내역.RowCount = 1
        Me.sprNsTp_당일내역.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprNsTp_당일내역.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprNsTp_당일내역.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 0).Value = "시행분류"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 1).Value = "시행명칭"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 2).Value = "시행"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 3).Value = "시간"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 4).Value = "관련코드"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 5).Value = "관련코드명"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 6).Value = "용량"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 7).Value = "jyAuto"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 8).Value = "구분"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 9).Value = "시행코드"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 10).Value = "FeedBack"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 11).Value = "ntpcDup"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 12).Value = "Count"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 13).Value = "ntpsAuto"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 14).Value = "용량"
        Me.sprNsTp_당일내역.ColumnHeader.Cells.Get(0, 15).Value = "nsAuto"
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprNsTp_당일내역.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_당일내역.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNsTp_당일내역.Columns.Get(0).Label = "시행분류"
        Me.sprNsTp_당일내역.Columns.Get(0).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(0).Tag = "시행분류"
        Me.sprNsTp_당일내역.Columns.Get(0).Width = 95.0!
        Me.sprNsTp_당일내역.Columns.Get(1).Label = "시행명칭"
        Me.sprNsTp_당일내역.Columns.Get(1).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(1).Tag = "시행명칭"
        Me.sprNsTp_당일내역.Columns.Get(1).Width = 210.0!
        Me.sprNsTp_당일내역.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.sprNsTp_당일내역.Columns.Get(2).CellType = CheckBoxCellType4
        Me.sprNsTp_당일내역.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNsTp_당일내역.Columns.Get(2).Label = "시행"
        Me.sprNsTp_당일내역.Columns.Get(2).Tag = "시행"
        Me.sprNsTp_당일내역.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNsTp_당일내역.Columns.Get(2).Width = 31.0!
        Me.sprNsTp_당일내역.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(203, Byte), Integer))
        DateTimeCellType4.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType4.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType4.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType4.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType4.NullDisplay = "   :   "
        DateTimeCellType4.TimeDefault = New Date(2024, 4, 30, 14, 10, 32, 0)
        DateTimeCellType4.UserDefinedFormat = "HH:mm"
        Me.sprNsTp_당일내역.Columns.Get(3).CellType = DateTimeCellType4
        Me.sprNsTp_당일내역.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNsTp_당일내역.Columns.Get(3).Label = "시간"
        Me.sprNsTp_당일내역.Columns.Get(3).Tag = "시간"
        Me.sprNsTp_당일내역.Columns.Get(3).Width = 69.0!
        Me.sprNsTp_당일내역.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNsTp_당일내역.Columns.Get(4).Label = "관련코드"
        Me.sprNsTp_당일내역.Columns.Get(4).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(4).Tag = "관련코드"
        Me.sprNsTp_당일내역.Columns.Get(4).Width = 70.0!
        Me.sprNsTp_당일내역.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprNsTp_당일내역.Columns.Get(5).Label = "관련코드명"
        Me.sprNsTp_당일내역.Columns.Get(5).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(5).Tag = "관련코드명"
        Me.sprNsTp_당일내역.Columns.Get(5).Width = 151.0!
        Me.sprNsTp_당일내역.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(203, Byte), Integer))
        NumberCellType4.MinimumValue = 0R
        Me.sprNsTp_당일내역.Columns.Get(6).CellType = NumberCellType4
        Me.sprNsTp_당일내역.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprNsTp_당일내역.Columns.Get(6).Label = "용량"
        Me.sprNsTp_당일내역.Columns.Get(6).Tag = "용량"
        Me.sprNsTp_당일내역.Columns.Get(7).Label = "jyAuto"
        Me.sprNsTp_당일내역.Columns.Get(7).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(7).Tag = "jyAuto"
        Me.sprNsTp_당일내역.Columns.Get(8).Label = "구분"
        Me.sprNsTp_당일내역.Columns.Get(8).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(8).Tag = "구분"
        Me.sprNsTp_당일내역.Columns.Get(9).Label = "시행코드"
        Me.sprNsTp_당일내역.Columns.Get(9).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(9).Tag = "시행코드"
        Me.sprNsTp_당일내역.Columns.Get(10).Label = "FeedBack"
        Me.sprNsTp_당일내역.Columns.Get(10).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(10).Tag = "FeedBack"
        Me.sprNsTp_당일내역.Columns.Get(10).Width = 65.0!
        Me.sprNsTp_당일내역.Columns.Get(11).Label = "ntpcDup"
        Me.sprNsTp_당일내역.Columns.Get(11).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(11).Tag = "ntpcDup"
        Me.sprNsTp_당일내역.Columns.Get(11).Width = 65.0!
        Me.sprNsTp_당일내역.Columns.Get(12).Label = "Count"
        Me.sprNsTp_당일내역.Columns.Get(12).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(12).Tag = "Count"
        Me.sprNsTp_당일내역.Columns.Get(13).Label = "ntpsAuto"
        Me.sprNsTp_당일내역.Columns.Get(13).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(13).Tag = "ntpsAuto"
        Me.sprNsTp_당일내역.Columns.Get(13).Width = 65.0!
        Me.sprNsTp_당일내역.Columns.Get(14).Label = "용량"
        Me.sprNsTp_당일내역.Columns.Get(14).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(14).Tag = "용량."
        Me.sprNsTp_당일내역.Columns.Get(14).Width = 65.0!
        Me.sprNsTp_당일내역.Columns.Get(15).Label = "nsAuto"
        Me.sprNsTp_당일내역.Columns.Get(15).Locked = True
        Me.sprNsTp_당일내역.Columns.Get(15).Tag = "nsAuto"
        Me.sprNsTp_당일내역.Columns.Get(15).Width = 73.0!
        Me.sprNsTp_당일내역.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.DefaultStyle.Locked = False
        Me.sprNsTp_당일내역.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.Locked = False
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprNsTp_당일내역.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.Locked = False
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNsTp_당일내역.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNsTp_당일내역.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprNsTp_당일내역.RowHeader.Columns.Default.Resizable = False
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.Locked = False
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprNsTp_당일내역.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_당일내역.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_당일내역.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_당일내역.SheetCornerStyle.Locked = False
        Me.sprNsTp_당일내역.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprNsTp_당일내역.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General

        '관련정보 해제
        Me.sprNsTp_당일내역.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprNsTp_과거력
        '
        Me.sprNsTp_과거력.Reset()
        Me.sprNsTp_과거력.SheetName = "과거력"
        '관련정보 설정
        Me.sprNsTp_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNsTp_과거력.ColumnCount = 1
        Me.sprNsTp_과거력.RowCount = 2
        Me.sprNsTp_과거력.RowHeader.ColumnCount = 2
        Me.sprNsTp_과거력.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprNsTp_과거력.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprNsTp_과거력.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprNsTp_과거력.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_과거력.Columns.Get(0).Width = 95.0!
        Me.sprNsTp_과거력.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.DefaultStyle.Locked = False
        Me.sprNsTp_과거력.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.Locked = False
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprNsTp_과거력.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_과거력.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprNsTp_과거력.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprNsTp_과거력.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprNsTp_과거력.FilterBarHeaderStyle.Locked = False
        Me.sprNsTp_과거력.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprNsTp_과거력.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNsTp_과거력.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprNsTp_과거력.FrozenRowCount = 2
        Me.sprNsTp_과거력.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprNsTp_과거력.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprNsTp_과거력.RowHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprNsTp_과거력.RowHeader.Cells.Get(0, 0).Value = "년      월      일"
        Me.sprNsTp_과거력.RowHeader.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprNsTp_과거력.RowHeader.Cells.Get(1, 0).Value = "시   행   구   분"
        Me.sprNsTp_과거력.RowHeader.Columns.Default.Resizable = False
        Me.sprNsTp_과거력.RowHeader.Columns.Get(0).Width = 100.0!
        Me.sprNsTp_과거력.RowHeader.Columns.Get(1).Width = 300.0!
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.Locked = False
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprNsTp_과거력.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprNsTp_과거력.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNsTp_과거력.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprNsTp_과거력.SheetCornerStyle.Locked = False
        Me.sprNsTp_과거력.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprNsTp_과거력.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General

        '관련정보 해제
        Me.sprNsTp_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmTreatment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TreatmentSpread)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmTreatment"
        Me.Size = New System.Drawing.Size(1134, 569)
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.lblData.ResumeLayout(False)
        Me.lblData.PerformLayout()
        Me.pnlSave.ResumeLayout(False)
        Me.lblHis.ResumeLayout(False)
        Me.lblHis.PerformLayout()
        CType(Me.TreatmentSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNsTp_당일내역, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNsTp_과거력, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
