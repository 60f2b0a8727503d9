<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmInsulinData
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsulinData))
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.btnTime = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.DateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.picInsulin = New System.Windows.Forms.PictureBox()
        Me.sprInsulin = New FarPoint.Win.Spread.FpSpread()
        Me.sprInsulin_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.sprInsulinHistory = New FarPoint.Win.Spread.FpSpread()
        Me.sprInsulinHistory_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTime = New DevComponents.DotNetBar.PanelEx()
        Me.btnTimeClose = New DevComponents.DotNetBar.ButtonX()
        Me.lbTime = New DevComponents.DotNetBar.ListBoxAdv()
        Me.btnTimeDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btnTimeSave = New DevComponents.DotNetBar.ButtonX()
        Me.dtiTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.pnlTop.SuspendLayout()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInsulin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInsulin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInsulin_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInsulinHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprInsulinHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTime.SuspendLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.btnTime)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.Controls.Add(Me.DateInput)
        Me.pnlTop.Controls.Add(Me.LabelX1)
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1030, 29)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 12
        '
        'btnTime
        '
        Me.btnTime.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTime.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTime.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTime.Location = New System.Drawing.Point(693, 3)
        Me.btnTime.Name = "btnTime"
        Me.btnTime.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnTime.Size = New System.Drawing.Size(139, 23)
        Me.btnTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTime.TabIndex = 10
        Me.btnTime.Text = "자주사용하는 시간등록"
        Me.btnTime.TextColor = System.Drawing.Color.White
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(900, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(62, 23)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "취소"
        Me.btnCancel.TextColor = System.Drawing.Color.White
        '
        'DateInput
        '
        Me.DateInput.AllowEmptyState = False
        '
        '
        '
        Me.DateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateInput.ButtonDropDown.Visible = True
        Me.DateInput.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.DateInput.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.DateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.DateInput.IsPopupCalendarOpen = False
        Me.DateInput.Location = New System.Drawing.Point(42, 4)
        '
        '
        '
        '
        '
        '
        Me.DateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DateInput.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.DisplayMonth = New Date(2019, 5, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.TodayButtonVisible = True
        Me.DateInput.Name = "DateInput"
        Me.DateInput.Size = New System.Drawing.Size(124, 21)
        Me.DateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateInput.TabIndex = 8
        Me.DateInput.Value = New Date(2019, 5, 29, 17, 39, 31, 339)
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(5, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(31, 18)
        Me.LabelX1.TabIndex = 7
        Me.LabelX1.Text = "일자"
        '
        'btnDelete
        '
        Me.btnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Purple
        Me.btnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDelete.Location = New System.Drawing.Point(965, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "삭제"
        Me.btnDelete.TextColor = System.Drawing.Color.White
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(835, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "저장"
        Me.btnSave.TextColor = System.Drawing.Color.White
        '
        'picInsulin
        '
        Me.picInsulin.Dock = System.Windows.Forms.DockStyle.Right
        Me.picInsulin.Image = CType(resources.GetObject("picInsulin.Image"), System.Drawing.Image)
        Me.picInsulin.Location = New System.Drawing.Point(659, 29)
        Me.picInsulin.Name = "picInsulin"
        Me.picInsulin.Size = New System.Drawing.Size(371, 472)
        Me.picInsulin.TabIndex = 13
        Me.picInsulin.TabStop = False
        '
        'sprInsulin
        '
        Me.sprInsulin.AccessibleDescription = "sprInsulin, Sheet1, Row 0, Column 0, "
        Me.sprInsulin.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprInsulin.Dock = System.Windows.Forms.DockStyle.Top
        Me.sprInsulin.EditModeReplace = True
        Me.sprInsulin.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInsulin.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprInsulin.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprInsulin.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInsulin.Location = New System.Drawing.Point(0, 29)
        Me.sprInsulin.Name = "sprInsulin"
        Me.sprInsulin.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInsulin_Sheet1})
        Me.sprInsulin.Size = New System.Drawing.Size(659, 166)
        Me.sprInsulin.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprInsulin.TabIndex = 14
        Me.sprInsulin.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInsulin.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprInsulin.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprInsulin_Sheet1
        '
        Me.sprInsulin_Sheet1.Reset()
        Me.sprInsulin_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprInsulin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInsulin_Sheet1.ColumnCount = 10
        Me.sprInsulin_Sheet1.ColumnHeader.RowCount = 2
        Me.sprInsulin_Sheet1.RowCount = 1
        Me.sprInsulin_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprInsulin_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "시간"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "결과"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 4
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "인슐린 정보"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "메모"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "User"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "isAuto"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Blood"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Urine"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "코드"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "명칭"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "용량"
        Me.sprInsulin_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "부위"
        Me.sprInsulin_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        TextCellType19.MaxLength = 5
        Me.sprInsulin_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprInsulin_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(0).Tag = "시간"
        Me.sprInsulin_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(0).Width = 40.0!
        Me.sprInsulin_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.sprInsulin_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprInsulin_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(1).Label = "Blood"
        Me.sprInsulin_Sheet1.Columns.Get(1).Tag = "Blood"
        Me.sprInsulin_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(1).Width = 45.0!
        Me.sprInsulin_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.sprInsulin_Sheet1.Columns.Get(2).CellType = TextCellType21
        Me.sprInsulin_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(2).Label = "Urine"
        Me.sprInsulin_Sheet1.Columns.Get(2).Tag = "Urine"
        Me.sprInsulin_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(2).Width = 45.0!
        Me.sprInsulin_Sheet1.Columns.Get(3).CellType = TextCellType22
        Me.sprInsulin_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulin_Sheet1.Columns.Get(3).Label = "코드"
        Me.sprInsulin_Sheet1.Columns.Get(3).Tag = "코드"
        Me.sprInsulin_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(4).CellType = TextCellType23
        Me.sprInsulin_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulin_Sheet1.Columns.Get(4).Label = "명칭"
        Me.sprInsulin_Sheet1.Columns.Get(4).Tag = "명칭"
        Me.sprInsulin_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(4).Width = 125.0!
        Me.sprInsulin_Sheet1.Columns.Get(5).CellType = TextCellType24
        Me.sprInsulin_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(5).Label = "용량"
        Me.sprInsulin_Sheet1.Columns.Get(5).Tag = "용량"
        Me.sprInsulin_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(5).Width = 45.0!
        Me.sprInsulin_Sheet1.Columns.Get(6).CellType = TextCellType25
        Me.sprInsulin_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(6).Label = "부위"
        Me.sprInsulin_Sheet1.Columns.Get(6).Tag = "부위"
        Me.sprInsulin_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(6).Width = 49.0!
        Me.sprInsulin_Sheet1.Columns.Get(7).CellType = TextCellType26
        Me.sprInsulin_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulin_Sheet1.Columns.Get(7).Tag = "메모"
        Me.sprInsulin_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(7).Width = 260.0!
        Me.sprInsulin_Sheet1.Columns.Get(8).CellType = TextCellType27
        Me.sprInsulin_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulin_Sheet1.Columns.Get(8).Locked = True
        Me.sprInsulin_Sheet1.Columns.Get(8).TabStop = False
        Me.sprInsulin_Sheet1.Columns.Get(8).Tag = "User"
        Me.sprInsulin_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulin_Sheet1.Columns.Get(9).Locked = True
        Me.sprInsulin_Sheet1.Columns.Get(9).TabStop = False
        Me.sprInsulin_Sheet1.Columns.Get(9).Tag = "isAuto"
        Me.sprInsulin_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulin_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.DefaultStyle.Locked = False
        Me.sprInsulin_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprInsulin_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInsulin_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulin_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulin_Sheet1.SheetCornerStyle.Locked = False
        Me.sprInsulin_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprInsulin_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulin_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulin_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 195)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(659, 2)
        Me.Splitter2.TabIndex = 15
        Me.Splitter2.TabStop = False
        '
        'sprInsulinHistory
        '
        Me.sprInsulinHistory.AccessibleDescription = "sprInsulinHistory, Sheet1, Row 0, Column 0, "
        Me.sprInsulinHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprInsulinHistory.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInsulinHistory.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInsulinHistory.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprInsulinHistory.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprInsulinHistory.Location = New System.Drawing.Point(0, 197)
        Me.sprInsulinHistory.Name = "sprInsulinHistory"
        Me.sprInsulinHistory.PaintSelectionHeader = False
        Me.sprInsulinHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprInsulinHistory_Sheet1})
        Me.sprInsulinHistory.Size = New System.Drawing.Size(659, 304)
        Me.sprInsulinHistory.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprInsulinHistory.TabIndex = 16
        Me.sprInsulinHistory.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprInsulinHistory.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprInsulinHistory.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprInsulinHistory_Sheet1
        '
        Me.sprInsulinHistory_Sheet1.Reset()
        Me.sprInsulinHistory_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprInsulinHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprInsulinHistory_Sheet1.ColumnCount = 10
        Me.sprInsulinHistory_Sheet1.ColumnHeader.RowCount = 2
        Me.sprInsulinHistory_Sheet1.RowCount = 1
        Me.sprInsulinHistory_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprInsulinHistory_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "시간"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 2
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "결과"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 3).ColumnSpan = 4
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "인슐린 정보"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "메모"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "User"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "isAuto"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Blood"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Urine"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "코드"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "명칭"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "용량"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "부위"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        TextCellType28.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).CellType = TextCellType28
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).Tag = "시간"
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(0).Width = 40.0!
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(233, Byte), Integer))
        TextCellType29.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).CellType = TextCellType29
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).Label = "Blood"
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).Tag = "Blood"
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(1).Width = 45.0!
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(233, Byte), Integer))
        TextCellType30.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).CellType = TextCellType30
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).Label = "Urine"
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).Tag = "Urine"
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(2).Width = 45.0!
        TextCellType31.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).CellType = TextCellType31
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).Label = "코드"
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).Tag = "코드"
        Me.sprInsulinHistory_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType32.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).CellType = TextCellType32
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).Label = "명칭"
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).Tag = "명칭"
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(4).Width = 125.0!
        TextCellType33.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).CellType = TextCellType33
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).Label = "용량"
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).Tag = "용량"
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(5).Width = 45.0!
        TextCellType34.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).CellType = TextCellType34
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).Label = "부위"
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).Tag = "부위"
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(6).Width = 49.0!
        TextCellType35.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).CellType = TextCellType35
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).Tag = "메모"
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(7).Width = 260.0!
        TextCellType36.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(8).CellType = TextCellType36
        Me.sprInsulinHistory_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprInsulinHistory_Sheet1.Columns.Get(8).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(8).Tag = "User"
        Me.sprInsulinHistory_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType37.ReadOnly = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(9).CellType = TextCellType37
        Me.sprInsulinHistory_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprInsulinHistory_Sheet1.Columns.Get(9).Locked = True
        Me.sprInsulinHistory_Sheet1.Columns.Get(9).Tag = "isAuto"
        Me.sprInsulinHistory_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprInsulinHistory_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.DefaultStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprInsulinHistory_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprInsulinHistory_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.Locked = False
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprInsulinHistory_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprInsulinHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlTime
        '
        Me.pnlTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTime.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTime.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTime.Controls.Add(Me.btnTimeClose)
        Me.pnlTime.Controls.Add(Me.lbTime)
        Me.pnlTime.Controls.Add(Me.btnTimeDelete)
        Me.pnlTime.Controls.Add(Me.btnTimeSave)
        Me.pnlTime.Controls.Add(Me.dtiTime)
        Me.pnlTime.Controls.Add(Me.LabelX2)
        Me.pnlTime.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTime.Location = New System.Drawing.Point(693, 35)
        Me.pnlTime.Name = "pnlTime"
        Me.pnlTime.Size = New System.Drawing.Size(200, 173)
        Me.pnlTime.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTime.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTime.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTime.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTime.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTime.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTime.Style.GradientAngle = 90
        Me.pnlTime.TabIndex = 20
        Me.pnlTime.Visible = False
        '
        'btnTimeClose
        '
        Me.btnTimeClose.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTimeClose.BackColor = System.Drawing.Color.Navy
        Me.btnTimeClose.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTimeClose.Location = New System.Drawing.Point(132, 64)
        Me.btnTimeClose.Name = "btnTimeClose"
        Me.btnTimeClose.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnTimeClose.Size = New System.Drawing.Size(62, 38)
        Me.btnTimeClose.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTimeClose.TabIndex = 9
        Me.btnTimeClose.Text = "닫기"
        Me.btnTimeClose.TextColor = System.Drawing.Color.White
        '
        'lbTime
        '
        Me.lbTime.AutoScroll = True
        '
        '
        '
        Me.lbTime.BackgroundStyle.Class = "ListBoxAdv"
        Me.lbTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbTime.ContainerControlProcessDialogKey = True
        Me.lbTime.DragDropSupport = True
        Me.lbTime.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.lbTime.Location = New System.Drawing.Point(13, 37)
        Me.lbTime.Name = "lbTime"
        Me.lbTime.Size = New System.Drawing.Size(113, 125)
        Me.lbTime.TabIndex = 8
        Me.lbTime.Text = "ListBoxAdv1"
        '
        'btnTimeDelete
        '
        Me.btnTimeDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTimeDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTimeDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTimeDelete.Location = New System.Drawing.Point(132, 37)
        Me.btnTimeDelete.Name = "btnTimeDelete"
        Me.btnTimeDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnTimeDelete.Size = New System.Drawing.Size(62, 21)
        Me.btnTimeDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTimeDelete.TabIndex = 7
        Me.btnTimeDelete.Text = "삭제"
        Me.btnTimeDelete.TextColor = System.Drawing.Color.White
        '
        'btnTimeSave
        '
        Me.btnTimeSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnTimeSave.BackColor = System.Drawing.Color.SteelBlue
        Me.btnTimeSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnTimeSave.Location = New System.Drawing.Point(132, 10)
        Me.btnTimeSave.Name = "btnTimeSave"
        Me.btnTimeSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnTimeSave.Size = New System.Drawing.Size(62, 21)
        Me.btnTimeSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnTimeSave.TabIndex = 6
        Me.btnTimeSave.Text = "저장"
        Me.btnTimeSave.TextColor = System.Drawing.Color.White
        '
        'dtiTime
        '
        Me.dtiTime.AllowEmptyState = False
        '
        '
        '
        Me.dtiTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtiTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiTime.CustomFormat = "HH:mm"
        Me.dtiTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiTime.IsPopupCalendarOpen = False
        Me.dtiTime.Location = New System.Drawing.Point(50, 10)
        '
        '
        '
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
        Me.dtiTime.MonthCalendar.DisplayMonth = New Date(2019, 5, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime.Name = "dtiTime"
        Me.dtiTime.Size = New System.Drawing.Size(76, 21)
        Me.dtiTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiTime.TabIndex = 1
        Me.dtiTime.Value = New Date(2019, 5, 30, 17, 0, 1, 686)
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(13, 13)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(31, 18)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = "시간"
        '
        'frmInsulinData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlTime)
        Me.Controls.Add(Me.sprInsulinHistory)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.sprInsulin)
        Me.Controls.Add(Me.picInsulin)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "frmInsulinData"
        Me.Size = New System.Drawing.Size(1030, 501)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInsulin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInsulin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInsulin_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInsulinHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInsulinHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTime.ResumeLayout(False)
        Me.pnlTime.PerformLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picInsulin As PictureBox
    Friend WithEvents sprInsulin As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInsulin_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter2 As Splitter
    Friend WithEvents sprInsulinHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInsulinHistory_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTime As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlTime As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbTime As DevComponents.DotNetBar.ListBoxAdv
    Friend WithEvents btnTimeDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnTimeSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtiTime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnTimeClose As DevComponents.DotNetBar.ButtonX
    Public WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
End Class
