Partial Class frmVital
    Inherits UserControl

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVital))
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.tab_main = New DevComponents.DotNetBar.SuperTabStrip()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDelete = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonItem()
        Me.pnl_Data = New DevComponents.DotNetBar.PanelEx()
        Me.HistoryPanel = New System.Windows.Forms.Panel()
        Me.sprVitalHis = New FarPoint.Win.Spread.FpSpread()
        Me.sprVitalHis_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHistory = New DevComponents.DotNetBar.LabelX()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlNow = New System.Windows.Forms.Panel()
        Me.sprVital = New FarPoint.Win.Spread.FpSpread()
        Me.sprVital_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.dtiFixHm = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDay = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.pnl_Graph = New DevComponents.DotNetBar.PanelEx()
        Me.chtVital = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.pnlGraph_Top = New DevComponents.DotNetBar.PanelEx()
        Me.btnChkSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnChtSearch = New DevComponents.DotNetBar.ButtonX()
        Me.SeriesCheck13 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck12 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck11 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck10 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck9 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck8 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck7 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck6 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck5 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck4 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck3 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck2 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck1 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheck0 = New System.Windows.Forms.CheckBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.EndDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.CellContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.줄삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.간호기록으로저장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.클립보드복사 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.열위치변경 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.tab_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Data.SuspendLayout()
        Me.HistoryPanel.SuspendLayout()
        CType(Me.sprVitalHis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVitalHis_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNow.SuspendLayout()
        CType(Me.sprVital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprVital_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.dtiFixHm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.pnl_Graph.SuspendLayout()
        CType(Me.chtVital, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGraph_Top.SuspendLayout()
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CellContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab_main
        '
        Me.tab_main.AutoSelectAttachedControl = False
        '
        '
        '
        Me.tab_main.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tab_main.ContainerControlProcessDialogKey = True
        '
        '
        '
        Me.tab_main.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tab_main.ControlBox.MenuBox.Name = ""
        Me.tab_main.ControlBox.Name = ""
        Me.tab_main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_main.ControlBox.MenuBox, Me.tab_main.ControlBox.CloseBox})
        Me.tab_main.ControlBox.Visible = False
        Me.tab_main.Dock = System.Windows.Forms.DockStyle.Top
        Me.tab_main.Location = New System.Drawing.Point(0, 0)
        Me.tab_main.Name = "tab_main"
        Me.tab_main.ReorderTabsEnabled = True
        Me.tab_main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tab_main.SelectedTabIndex = 0
        Me.tab_main.Size = New System.Drawing.Size(1039, 28)
        Me.tab_main.TabCloseButtonHot = Nothing
        Me.tab_main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_main.TabIndex = 23
        Me.tab_main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem3, Me.SuperTabItem4, Me.btnSave, Me.btnDelete, Me.btnCancel})
        Me.tab_main.Text = "SuperTabStrip1"
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "데이터"
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "그래프"
        '
        'btnSave
        '
        Me.btnSave.BeginGroup = True
        Me.btnSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 13.0!
        Me.btnSave.Text = "저장"
        '
        'btnDelete
        '
        Me.btnDelete.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Symbol = ChrW(&HF014)
        Me.btnDelete.SymbolSize = 13.0!
        Me.btnDelete.Text = "삭제"
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 13.0!
        Me.btnCancel.Text = "취소"
        '
        'pnl_Data
        '
        Me.pnl_Data.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Data.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Data.Controls.Add(Me.HistoryPanel)
        Me.pnl_Data.Controls.Add(Me.Splitter1)
        Me.pnl_Data.Controls.Add(Me.pnlNow)
        Me.pnl_Data.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Data.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Data.Location = New System.Drawing.Point(0, 28)
        Me.pnl_Data.Name = "pnl_Data"
        Me.pnl_Data.Size = New System.Drawing.Size(1039, 446)
        Me.pnl_Data.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Data.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_Data.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_Data.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_Data.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Data.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Data.Style.GradientAngle = 90
        Me.pnl_Data.TabIndex = 31
        Me.pnl_Data.Text = "PanelEx4"
        '
        'HistoryPanel
        '
        Me.HistoryPanel.Controls.Add(Me.sprVitalHis)
        Me.HistoryPanel.Controls.Add(Me.lblHistory)
        Me.HistoryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryPanel.Location = New System.Drawing.Point(0, 168)
        Me.HistoryPanel.Name = "pnlHis"
        Me.HistoryPanel.Size = New System.Drawing.Size(1039, 278)
        Me.HistoryPanel.TabIndex = 12
        '
        'sprVitalHis
        '
        Me.sprVitalHis.AccessibleDescription = "sprVitalHis, 당일내역, Row 0, Column 0"
        Me.sprVitalHis.AccessibleName = "ComPublic.frmVital.sprVital"
        Me.sprVitalHis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprVitalHis.Location = New System.Drawing.Point(25, 0)
        Me.sprVitalHis.Name = "sprVitalHis"
        Me.sprVitalHis.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVitalHis_Sheet1})
        Me.sprVitalHis.Size = New System.Drawing.Size(1014, 278)
        Me.sprVitalHis.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprVitalHis.TabIndex = 3
        '
        'sprVitalHis_Sheet1
        '
        Me.sprVitalHis_Sheet1.Reset()
        Me.sprVitalHis_Sheet1.SheetName = "당일내역"
        Me.sprVitalHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVitalHis_Sheet1.ColumnCount = 27
        Me.sprVitalHis_Sheet1.RowCount = 30
        Me.sprVitalHis_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprVitalHis_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "담당자"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "C"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "혈압(고)"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "혈압(저)"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "맥박"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "호흡"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "체온"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "체중(kg)"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "신장(cm)"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "BMI(kg/㎡)"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "BST"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "SPO2"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "InTake"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Urine"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Stools"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Total Fluids"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Blood"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Aspiration"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Drainage"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "Vomitus"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "비고"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "Username"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "Auto"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "입력일시"
        Me.sprVitalHis_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "일괄"
        Me.sprVitalHis_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprVitalHis_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprVitalHis_Sheet1.Columns.Get(0).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprVitalHis_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(0).Width = 75.0!
        DateTimeCellType1.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType1.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.EditorValue = FarPoint.Win.Spread.CellType.DateTimeEditorValue.DateTime
        DateTimeCellType1.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType1.TimeDefault = New Date(2025, 7, 28, 14, 8, 6, 0)
        DateTimeCellType1.UserDefinedFormat = "HH:mm"
        Me.sprVitalHis_Sheet1.Columns.Get(1).CellType = DateTimeCellType1
        Me.sprVitalHis_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprVitalHis_Sheet1.Columns.Get(1).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprVitalHis_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprVitalHis_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(2).Label = "담당자"
        Me.sprVitalHis_Sheet1.Columns.Get(2).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(2).Tag = "담당자"
        Me.sprVitalHis_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType1.Picture.[False] = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.[True] = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.sprVitalHis_Sheet1.Columns.Get(3).CellType = CheckBoxCellType1
        Me.sprVitalHis_Sheet1.Columns.Get(3).Label = "C"
        Me.sprVitalHis_Sheet1.Columns.Get(3).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(3).Tag = "C"
        Me.sprVitalHis_Sheet1.Columns.Get(3).Width = 20.0!
        Me.sprVitalHis_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(4).Label = "혈압(고)"
        Me.sprVitalHis_Sheet1.Columns.Get(4).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(4).Tag = "혈압고"
        Me.sprVitalHis_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(5).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(5).Label = "혈압(저)"
        Me.sprVitalHis_Sheet1.Columns.Get(5).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(5).Tag = "혈압저"
        Me.sprVitalHis_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(6).Label = "맥박"
        Me.sprVitalHis_Sheet1.Columns.Get(6).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(6).Tag = "맥박"
        Me.sprVitalHis_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(7).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(7).Label = "호흡"
        Me.sprVitalHis_Sheet1.Columns.Get(7).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(7).Tag = "호흡"
        Me.sprVitalHis_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(8).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(8).Label = "체온"
        Me.sprVitalHis_Sheet1.Columns.Get(8).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(8).Tag = "체온"
        Me.sprVitalHis_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(9).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(9).Label = "체중(kg)"
        Me.sprVitalHis_Sheet1.Columns.Get(9).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(9).Tag = "체중"
        Me.sprVitalHis_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(10).CellType = TextCellType3
        Me.sprVitalHis_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(10).Label = "신장(cm)"
        Me.sprVitalHis_Sheet1.Columns.Get(10).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(10).Tag = "신장"
        Me.sprVitalHis_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(11).CellType = TextCellType4
        Me.sprVitalHis_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(11).Label = "BMI(kg/㎡)"
        Me.sprVitalHis_Sheet1.Columns.Get(11).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(11).Tag = "BMI"
        Me.sprVitalHis_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(11).Width = 75.0!
        Me.sprVitalHis_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(12).Label = "BST"
        Me.sprVitalHis_Sheet1.Columns.Get(12).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(12).Tag = "BST"
        Me.sprVitalHis_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType1.DecimalPlaces = 1
        NumberCellType1.MaximumValue = 999.0R
        NumberCellType1.MinimumValue = 0.0R
        Me.sprVitalHis_Sheet1.Columns.Get(13).CellType = NumberCellType1
        Me.sprVitalHis_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(13).Label = "SPO2"
        Me.sprVitalHis_Sheet1.Columns.Get(13).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(13).Tag = "SPO2"
        Me.sprVitalHis_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(14).CellType = TextCellType5
        Me.sprVitalHis_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVitalHis_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(14).Label = "InTake"
        Me.sprVitalHis_Sheet1.Columns.Get(14).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(14).Tag = "InTake"
        Me.sprVitalHis_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(15).CellType = TextCellType6
        Me.sprVitalHis_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(15).Label = "Urine"
        Me.sprVitalHis_Sheet1.Columns.Get(15).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(15).Tag = "Urine"
        Me.sprVitalHis_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(16).CellType = TextCellType7
        Me.sprVitalHis_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(16).Label = "Stools"
        Me.sprVitalHis_Sheet1.Columns.Get(16).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(16).Tag = "Stools"
        Me.sprVitalHis_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(16).Width = 43.0!
        Me.sprVitalHis_Sheet1.Columns.Get(17).CellType = TextCellType8
        Me.sprVitalHis_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(17).Label = "Total Fluids"
        Me.sprVitalHis_Sheet1.Columns.Get(17).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(17).Tag = "Total Fluids"
        Me.sprVitalHis_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(17).Width = 73.0!
        Me.sprVitalHis_Sheet1.Columns.Get(18).CellType = TextCellType9
        Me.sprVitalHis_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(18).Label = "Blood"
        Me.sprVitalHis_Sheet1.Columns.Get(18).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(18).Tag = "Blood"
        Me.sprVitalHis_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(18).Width = 40.0!
        Me.sprVitalHis_Sheet1.Columns.Get(19).CellType = TextCellType10
        Me.sprVitalHis_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(19).Label = "Aspiration"
        Me.sprVitalHis_Sheet1.Columns.Get(19).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(19).Tag = "Aspiration"
        Me.sprVitalHis_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(19).Width = 64.0!
        Me.sprVitalHis_Sheet1.Columns.Get(20).CellType = TextCellType11
        Me.sprVitalHis_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(20).Label = "Drainage"
        Me.sprVitalHis_Sheet1.Columns.Get(20).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(20).Tag = "Drainage"
        Me.sprVitalHis_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(20).Width = 58.0!
        Me.sprVitalHis_Sheet1.Columns.Get(21).CellType = TextCellType12
        Me.sprVitalHis_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(21).Label = "Vomitus"
        Me.sprVitalHis_Sheet1.Columns.Get(21).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(21).Tag = "Vomitus"
        Me.sprVitalHis_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(21).Width = 52.0!
        TextCellType13.ReadOnly = True
        Me.sprVitalHis_Sheet1.Columns.Get(22).CellType = TextCellType13
        Me.sprVitalHis_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVitalHis_Sheet1.Columns.Get(22).Label = "비고"
        Me.sprVitalHis_Sheet1.Columns.Get(22).Tag = "비고"
        Me.sprVitalHis_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(22).Width = 230.0!
        Me.sprVitalHis_Sheet1.Columns.Get(23).CellType = TextCellType14
        Me.sprVitalHis_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVitalHis_Sheet1.Columns.Get(23).Label = "Username"
        Me.sprVitalHis_Sheet1.Columns.Get(23).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(23).Tag = "Username"
        Me.sprVitalHis_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(23).Width = 65.0!
        Me.sprVitalHis_Sheet1.Columns.Get(24).CellType = TextCellType15
        Me.sprVitalHis_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(24).Label = "Auto"
        Me.sprVitalHis_Sheet1.Columns.Get(24).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(24).Tag = "Auto"
        Me.sprVitalHis_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(24).Width = 33.0!
        Me.sprVitalHis_Sheet1.Columns.Get(25).CellType = TextCellType16
        Me.sprVitalHis_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(25).Label = "입력일시"
        Me.sprVitalHis_Sheet1.Columns.Get(25).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(25).Tag = "입력일시"
        Me.sprVitalHis_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(25).Width = 120.0!
        Me.sprVitalHis_Sheet1.Columns.Get(26).CellType = TextCellType17
        Me.sprVitalHis_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(26).Label = "일괄"
        Me.sprVitalHis_Sheet1.Columns.Get(26).Locked = True
        Me.sprVitalHis_Sheet1.Columns.Get(26).Tag = "일괄"
        Me.sprVitalHis_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVitalHis_Sheet1.Columns.Get(26).Width = 31.0!
        Me.sprVitalHis_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.DefaultStyle.Locked = False
        Me.sprVitalHis_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.sprVitalHis_Sheet1.Protect = True
        Me.sprVitalHis_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVitalHis_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVitalHis_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVitalHis_Sheet1.SheetCornerStyle.Locked = False
        Me.sprVitalHis_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprVitalHis_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVitalHis_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVitalHis_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.sprVitalHis_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblHistory
        '
        Me.lblHistory.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblHistory.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHistory.BackgroundStyle.BackColorGradientAngle = 90
        Me.lblHistory.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHistory.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblHistory.ForeColor = System.Drawing.Color.White
        Me.lblHistory.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.lblHistory.Location = New System.Drawing.Point(0, 0)
        Me.lblHistory.Name = "lblHistory"
        Me.lblHistory.Size = New System.Drawing.Size(25, 278)
        Me.lblHistory.Symbol = ChrW(&HF02D)
        Me.lblHistory.SymbolColor = System.Drawing.Color.White
        Me.lblHistory.SymbolSize = 15.0!
        Me.lblHistory.TabIndex = 2
        Me.lblHistory.Text = "과" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "거" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "력"
        Me.lblHistory.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblHistory.TextLineAlignment = System.Drawing.StringAlignment.[Near]
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 166)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1039, 2)
        Me.Splitter1.TabIndex = 11
        Me.Splitter1.TabStop = False
        '
        'pnlNow
        '
        Me.pnlNow.Controls.Add(Me.sprVital)
        Me.pnlNow.Controls.Add(Me.pnlTop)
        Me.pnlNow.Controls.Add(Me.lblDay)
        Me.pnlNow.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNow.Location = New System.Drawing.Point(0, 0)
        Me.pnlNow.Name = "pnlNow"
        Me.pnlNow.Size = New System.Drawing.Size(1039, 166)
        Me.pnlNow.TabIndex = 10
        '
        'sprVital
        '
        Me.sprVital.AccessibleDescription = "sprVital, 당일내역, Row 0, Column 0"
        Me.sprVital.AccessibleName = "ComPublic.frmVital.sprVital"
        Me.sprVital.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprVital.EditModeReplace = True
        Me.sprVital.Location = New System.Drawing.Point(25, 25)
        Me.sprVital.Name = "sprVital"
        Me.sprVital.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVital_Sheet1})
        Me.sprVital.Size = New System.Drawing.Size(1014, 141)
        Me.sprVital.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprVital.TabIndex = 1
        Me.sprVital.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        '
        'sprVital_Sheet1
        '
        Me.sprVital_Sheet1.Reset()
        Me.sprVital_Sheet1.SheetName = "당일내역"
        Me.sprVital_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprVital_Sheet1.ColumnCount = 27
        Me.sprVital_Sheet1.RowCount = 30
        Me.sprVital_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprVital_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "일자"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "시간"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "담당자"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "C"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "혈압(고)"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "혈압(저)"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "맥박"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "호흡"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "체온"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "체중(kg)"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "신장(cm)"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "BMI(kg/㎡)"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "BST"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "SPO2"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "InTake"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "Urine"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "Stools"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Total Fluids"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Blood"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Aspiration"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Drainage"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "Vomitus"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "비고"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "Username"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "Auto"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "입력일시"
        Me.sprVital_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "일괄"
        Me.sprVital_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.Columns.Get(0).CellType = TextCellType18
        Me.sprVital_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(0).Label = "일자"
        Me.sprVital_Sheet1.Columns.Get(0).Locked = True
        Me.sprVital_Sheet1.Columns.Get(0).Tag = "일자"
        Me.sprVital_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(0).Width = 75.0!
        DateTimeCellType2.Calendar = New System.Globalization.GregorianCalendar(System.Globalization.GregorianCalendarTypes.Localized)
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.EditorValue = FarPoint.Win.Spread.CellType.DateTimeEditorValue.DateTime
        DateTimeCellType2.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType2.TimeDefault = New Date(2025, 7, 28, 14, 8, 6, 0)
        DateTimeCellType2.UserDefinedFormat = "HH:mm"
        Me.sprVital_Sheet1.Columns.Get(1).CellType = DateTimeCellType2
        Me.sprVital_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(1).Label = "시간"
        Me.sprVital_Sheet1.Columns.Get(1).Tag = "시간"
        Me.sprVital_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(2).CellType = TextCellType19
        Me.sprVital_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(2).Label = "담당자"
        Me.sprVital_Sheet1.Columns.Get(2).Tag = "담당자"
        Me.sprVital_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CheckBoxCellType2.Picture.[False] = CType(resources.GetObject("resource.False1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.[True] = CType(resources.GetObject("resource.True1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled1"), System.Drawing.Image)
        CheckBoxCellType2.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed1"), System.Drawing.Image)
        Me.sprVital_Sheet1.Columns.Get(3).CellType = CheckBoxCellType2
        Me.sprVital_Sheet1.Columns.Get(3).Label = "C"
        Me.sprVital_Sheet1.Columns.Get(3).Tag = "C"
        Me.sprVital_Sheet1.Columns.Get(3).Width = 20.0!
        Me.sprVital_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(4).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(4).Label = "혈압(고)"
        Me.sprVital_Sheet1.Columns.Get(4).Tag = "혈압고"
        Me.sprVital_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(5).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(5).Label = "혈압(저)"
        Me.sprVital_Sheet1.Columns.Get(5).Tag = "혈압저"
        Me.sprVital_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(6).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(6).Label = "맥박"
        Me.sprVital_Sheet1.Columns.Get(6).Tag = "맥박"
        Me.sprVital_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(7).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(7).Label = "호흡"
        Me.sprVital_Sheet1.Columns.Get(7).Tag = "호흡"
        Me.sprVital_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(8).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(8).Label = "체온"
        Me.sprVital_Sheet1.Columns.Get(8).Tag = "체온"
        Me.sprVital_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(9).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(9).Label = "체중(kg)"
        Me.sprVital_Sheet1.Columns.Get(9).Tag = "체중"
        Me.sprVital_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(10).CellType = TextCellType20
        Me.sprVital_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(10).Label = "신장(cm)"
        Me.sprVital_Sheet1.Columns.Get(10).Tag = "신장"
        Me.sprVital_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(11).CellType = TextCellType21
        Me.sprVital_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(11).Label = "BMI(kg/㎡)"
        Me.sprVital_Sheet1.Columns.Get(11).Tag = "BMI"
        Me.sprVital_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(11).Width = 75.0!
        Me.sprVital_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(12).Label = "BST"
        Me.sprVital_Sheet1.Columns.Get(12).Tag = "BST"
        Me.sprVital_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType2.DecimalPlaces = 1
        NumberCellType2.MaximumValue = 999.0R
        NumberCellType2.MinimumValue = 0.0R
        Me.sprVital_Sheet1.Columns.Get(13).CellType = NumberCellType2
        Me.sprVital_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(13).Label = "SPO2"
        Me.sprVital_Sheet1.Columns.Get(13).Tag = "SPO2"
        Me.sprVital_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(14).CellType = TextCellType22
        Me.sprVital_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprVital_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(14).Label = "InTake"
        Me.sprVital_Sheet1.Columns.Get(14).Tag = "InTake"
        Me.sprVital_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(15).CellType = TextCellType23
        Me.sprVital_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(15).Label = "Urine"
        Me.sprVital_Sheet1.Columns.Get(15).Tag = "Urine"
        Me.sprVital_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(16).CellType = TextCellType24
        Me.sprVital_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(16).Label = "Stools"
        Me.sprVital_Sheet1.Columns.Get(16).Tag = "Stools"
        Me.sprVital_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(16).Width = 43.0!
        Me.sprVital_Sheet1.Columns.Get(17).CellType = TextCellType25
        Me.sprVital_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(17).Label = "Total Fluids"
        Me.sprVital_Sheet1.Columns.Get(17).Tag = "Total Fluids"
        Me.sprVital_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(17).Width = 73.0!
        Me.sprVital_Sheet1.Columns.Get(18).CellType = TextCellType26
        Me.sprVital_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(18).Label = "Blood"
        Me.sprVital_Sheet1.Columns.Get(18).Tag = "Blood"
        Me.sprVital_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(18).Width = 40.0!
        Me.sprVital_Sheet1.Columns.Get(19).CellType = TextCellType27
        Me.sprVital_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(19).Label = "Aspiration"
        Me.sprVital_Sheet1.Columns.Get(19).Tag = "Aspiration"
        Me.sprVital_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(19).Width = 64.0!
        Me.sprVital_Sheet1.Columns.Get(20).CellType = TextCellType28
        Me.sprVital_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(20).Label = "Drainage"
        Me.sprVital_Sheet1.Columns.Get(20).Tag = "Drainage"
        Me.sprVital_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(20).Width = 58.0!
        Me.sprVital_Sheet1.Columns.Get(21).CellType = TextCellType29
        Me.sprVital_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(21).Label = "Vomitus"
        Me.sprVital_Sheet1.Columns.Get(21).Tag = "Vomitus"
        Me.sprVital_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(21).Width = 52.0!
        Me.sprVital_Sheet1.Columns.Get(22).CellType = TextCellType30
        Me.sprVital_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVital_Sheet1.Columns.Get(22).Label = "비고"
        Me.sprVital_Sheet1.Columns.Get(22).Tag = "비고"
        Me.sprVital_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(22).Width = 230.0!
        Me.sprVital_Sheet1.Columns.Get(23).CellType = TextCellType31
        Me.sprVital_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprVital_Sheet1.Columns.Get(23).Label = "Username"
        Me.sprVital_Sheet1.Columns.Get(23).Locked = True
        Me.sprVital_Sheet1.Columns.Get(23).Tag = "Username"
        Me.sprVital_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(23).Width = 65.0!
        Me.sprVital_Sheet1.Columns.Get(24).CellType = TextCellType32
        Me.sprVital_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(24).Label = "Auto"
        Me.sprVital_Sheet1.Columns.Get(24).Locked = True
        Me.sprVital_Sheet1.Columns.Get(24).Tag = "Auto"
        Me.sprVital_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(24).Width = 33.0!
        Me.sprVital_Sheet1.Columns.Get(25).CellType = TextCellType33
        Me.sprVital_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(25).Label = "입력일시"
        Me.sprVital_Sheet1.Columns.Get(25).Locked = True
        Me.sprVital_Sheet1.Columns.Get(25).Tag = "입력일시"
        Me.sprVital_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(25).Width = 120.0!
        Me.sprVital_Sheet1.Columns.Get(26).CellType = TextCellType34
        Me.sprVital_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(26).Label = "일괄"
        Me.sprVital_Sheet1.Columns.Get(26).Locked = True
        Me.sprVital_Sheet1.Columns.Get(26).Tag = "일괄"
        Me.sprVital_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprVital_Sheet1.Columns.Get(26).Width = 31.0!
        Me.sprVital_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.DefaultStyle.Locked = False
        Me.sprVital_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprVital_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprVital_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.sprVital_Sheet1.Protect = True
        Me.sprVital_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprVital_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprVital_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprVital_Sheet1.SheetCornerStyle.Locked = False
        Me.sprVital_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprVital_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprVital_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprVital_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.sprVital_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.White
        Me.pnlTop.Controls.Add(Me.dtiFixHm)
        Me.pnlTop.Controls.Add(Me.Label1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(25, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1014, 25)
        Me.pnlTop.TabIndex = 95
        '
        'dtiFixHm
        '
        Me.dtiFixHm.AutoAdvance = True
        '
        '
        '
        Me.dtiFixHm.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiFixHm.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.ButtonClear.Visible = True
        Me.dtiFixHm.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiFixHm.ButtonDropDown.Visible = True
        Me.dtiFixHm.CustomFormat = "HH:mm"
        Me.dtiFixHm.DateTimeSelectorVisibility = DevComponents.Editors.DateTimeAdv.eDateTimeSelectorVisibility.Visible
        Me.dtiFixHm.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiFixHm.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtiFixHm.IsPopupCalendarOpen = False
        Me.dtiFixHm.Location = New System.Drawing.Point(69, 2)
        '
        '
        '
        Me.dtiFixHm.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiFixHm.MonthCalendar.ClearButtonVisible = True
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiFixHm.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.DisplayMonth = New Date(2021, 12, 1, 0, 0, 0, 0)
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiFixHm.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiFixHm.MonthCalendar.TodayButtonVisible = True
        Me.dtiFixHm.MonthCalendar.Visible = False
        Me.dtiFixHm.Name = "dtiFixHm"
        Me.dtiFixHm.Size = New System.Drawing.Size(99, 21)
        Me.dtiFixHm.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiFixHm.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "고정시간"
        '
        'lblDay
        '
        Me.lblDay.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblDay.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDay.BackgroundStyle.BackColorGradientAngle = 90
        Me.lblDay.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDay.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDay.ForeColor = System.Drawing.Color.White
        Me.lblDay.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.lblDay.Location = New System.Drawing.Point(0, 0)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(25, 166)
        Me.lblDay.Symbol = ChrW(&HF005)
        Me.lblDay.SymbolColor = System.Drawing.Color.White
        Me.lblDay.SymbolSize = 15.0!
        Me.lblDay.TabIndex = 0
        Me.lblDay.Text = "당" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "일"
        Me.lblDay.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblDay.TextLineAlignment = System.Drawing.StringAlignment.[Near]
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.pnl_Graph)
        Me.PanelEx3.Controls.Add(Me.pnlGraph_Top)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 474)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1039, 315)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 46
        Me.PanelEx3.Text = "PanelEx3"
        '
        'pnl_Graph
        '
        Me.pnl_Graph.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Graph.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Graph.Controls.Add(Me.chtVital)
        Me.pnl_Graph.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Graph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_Graph.Location = New System.Drawing.Point(0, 54)
        Me.pnl_Graph.Name = "pnl_Graph"
        Me.pnl_Graph.Size = New System.Drawing.Size(1039, 261)
        Me.pnl_Graph.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Graph.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_Graph.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_Graph.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_Graph.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Graph.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Graph.Style.GradientAngle = 90
        Me.pnl_Graph.TabIndex = 22
        Me.pnl_Graph.Text = "pnl_Graph"
        '
        'chtVital
        '
        ChartArea1.Name = "ChartArea1"
        Me.chtVital.ChartAreas.Add(ChartArea1)
        Me.chtVital.Dock = System.Windows.Forms.DockStyle.Fill
        Legend1.Name = "Legend1"
        Me.chtVital.Legends.Add(Legend1)
        Me.chtVital.Location = New System.Drawing.Point(0, 0)
        Me.chtVital.Name = "chtVital"
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.chtVital.Series.Add(Series1)
        Me.chtVital.Size = New System.Drawing.Size(1039, 261)
        Me.chtVital.TabIndex = 14
        Me.chtVital.Text = "Chart1"
        '
        'pnlGraph_Top
        '
        Me.pnlGraph_Top.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlGraph_Top.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlGraph_Top.Controls.Add(Me.btnChkSave)
        Me.pnlGraph_Top.Controls.Add(Me.btnPrint)
        Me.pnlGraph_Top.Controls.Add(Me.btnChtSearch)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck13)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck12)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck11)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck10)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck9)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck8)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck7)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck6)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck5)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck4)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck3)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck2)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck1)
        Me.pnlGraph_Top.Controls.Add(Me.SeriesCheck0)
        Me.pnlGraph_Top.Controls.Add(Me.LabelX2)
        Me.pnlGraph_Top.Controls.Add(Me.LabelX1)
        Me.pnlGraph_Top.Controls.Add(Me.EndDateInput)
        Me.pnlGraph_Top.Controls.Add(Me.dtiSymd)
        Me.pnlGraph_Top.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlGraph_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGraph_Top.Location = New System.Drawing.Point(0, 0)
        Me.pnlGraph_Top.Name = "pnlGraph_Top"
        Me.pnlGraph_Top.Size = New System.Drawing.Size(1039, 54)
        Me.pnlGraph_Top.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlGraph_Top.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlGraph_Top.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlGraph_Top.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlGraph_Top.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlGraph_Top.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlGraph_Top.Style.GradientAngle = 90
        Me.pnlGraph_Top.TabIndex = 8
        '
        'btnChkSave
        '
        Me.btnChkSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChkSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnChkSave.Location = New System.Drawing.Point(701, 3)
        Me.btnChkSave.Name = "btnChkSave"
        Me.btnChkSave.Size = New System.Drawing.Size(75, 20)
        Me.btnChkSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnChkSave.SymbolSize = 13.0!
        Me.btnChkSave.TabIndex = 19
        Me.btnChkSave.Text = "체크값 저장"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Location = New System.Drawing.Point(783, 11)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 28)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnPrint.Symbol = ChrW(&HF0F6)
        Me.btnPrint.SymbolSize = 13.0!
        Me.btnPrint.TabIndex = 18
        Me.btnPrint.Text = "출력"
        Me.btnPrint.Visible = False
        '
        'btnChtSearch
        '
        Me.btnChtSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnChtSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnChtSearch.Location = New System.Drawing.Point(701, 25)
        Me.btnChtSearch.Name = "btnChtSearch"
        Me.btnChtSearch.Size = New System.Drawing.Size(75, 25)
        Me.btnChtSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnChtSearch.Symbol = ChrW(&HF01D)
        Me.btnChtSearch.SymbolSize = 13.0!
        Me.btnChtSearch.TabIndex = 17
        Me.btnChtSearch.Text = "조회"
        '
        'SeriesCheck13
        '
        Me.SeriesCheck13.AutoSize = True
        Me.SeriesCheck13.Location = New System.Drawing.Point(626, 31)
        Me.SeriesCheck13.Name = "chkS13"
        Me.SeriesCheck13.Size = New System.Drawing.Size(70, 16)
        Me.SeriesCheck13.TabIndex = 16
        Me.SeriesCheck13.Text = "Vomitus"
        Me.SeriesCheck13.UseVisualStyleBackColor = True
        '
        'SeriesCheck12
        '
        Me.SeriesCheck12.AutoSize = True
        Me.SeriesCheck12.Location = New System.Drawing.Point(547, 31)
        Me.SeriesCheck12.Name = "chkS12"
        Me.SeriesCheck12.Size = New System.Drawing.Size(73, 16)
        Me.SeriesCheck12.TabIndex = 15
        Me.SeriesCheck12.Text = "drainage"
        Me.SeriesCheck12.UseVisualStyleBackColor = True
        '
        'SeriesCheck11
        '
        Me.SeriesCheck11.AutoSize = True
        Me.SeriesCheck11.Location = New System.Drawing.Point(461, 31)
        Me.SeriesCheck11.Name = "chkS11"
        Me.SeriesCheck11.Size = New System.Drawing.Size(80, 16)
        Me.SeriesCheck11.TabIndex = 14
        Me.SeriesCheck11.Text = "Aspiration"
        Me.SeriesCheck11.UseVisualStyleBackColor = True
        '
        'SeriesCheck10
        '
        Me.SeriesCheck10.AutoSize = True
        Me.SeriesCheck10.Location = New System.Drawing.Point(399, 31)
        Me.SeriesCheck10.Name = "chkS10"
        Me.SeriesCheck10.Size = New System.Drawing.Size(56, 16)
        Me.SeriesCheck10.TabIndex = 13
        Me.SeriesCheck10.Text = "Blood"
        Me.SeriesCheck10.UseVisualStyleBackColor = True
        '
        'SeriesCheck9
        '
        Me.SeriesCheck9.AutoSize = True
        Me.SeriesCheck9.Location = New System.Drawing.Point(342, 31)
        Me.SeriesCheck9.Name = "chkS9"
        Me.SeriesCheck9.Size = New System.Drawing.Size(51, 16)
        Me.SeriesCheck9.TabIndex = 12
        Me.SeriesCheck9.Text = "Fluid"
        Me.SeriesCheck9.UseVisualStyleBackColor = True
        '
        'SeriesCheck8
        '
        Me.SeriesCheck8.AutoSize = True
        Me.SeriesCheck8.Location = New System.Drawing.Point(277, 31)
        Me.SeriesCheck8.Name = "chkS8"
        Me.SeriesCheck8.Size = New System.Drawing.Size(59, 16)
        Me.SeriesCheck8.TabIndex = 11
        Me.SeriesCheck8.Text = "Stools"
        Me.SeriesCheck8.UseVisualStyleBackColor = True
        '
        'SeriesCheck7
        '
        Me.SeriesCheck7.AutoSize = True
        Me.SeriesCheck7.Location = New System.Drawing.Point(218, 31)
        Me.SeriesCheck7.Name = "chkS7"
        Me.SeriesCheck7.Size = New System.Drawing.Size(53, 16)
        Me.SeriesCheck7.TabIndex = 10
        Me.SeriesCheck7.Text = "Urine"
        Me.SeriesCheck7.UseVisualStyleBackColor = True
        '
        'SeriesCheck6
        '
        Me.SeriesCheck6.AutoSize = True
        Me.SeriesCheck6.Location = New System.Drawing.Point(626, 7)
        Me.SeriesCheck6.Name = "chkS6"
        Me.SeriesCheck6.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck6.TabIndex = 9
        Me.SeriesCheck6.Text = "체중"
        Me.SeriesCheck6.UseVisualStyleBackColor = True
        '
        'SeriesCheck5
        '
        Me.SeriesCheck5.AutoSize = True
        Me.SeriesCheck5.Checked = True
        Me.SeriesCheck5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck5.Location = New System.Drawing.Point(547, 7)
        Me.SeriesCheck5.Name = "chkS5"
        Me.SeriesCheck5.Size = New System.Drawing.Size(62, 16)
        Me.SeriesCheck5.TabIndex = 8
        Me.SeriesCheck5.Text = "InTake"
        Me.SeriesCheck5.UseVisualStyleBackColor = True
        '
        'SeriesCheck4
        '
        Me.SeriesCheck4.AutoSize = True
        Me.SeriesCheck4.Checked = True
        Me.SeriesCheck4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck4.Location = New System.Drawing.Point(461, 7)
        Me.SeriesCheck4.Name = "chkS4"
        Me.SeriesCheck4.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck4.TabIndex = 7
        Me.SeriesCheck4.Text = "BST"
        Me.SeriesCheck4.UseVisualStyleBackColor = True
        '
        'SeriesCheck3
        '
        Me.SeriesCheck3.AutoSize = True
        Me.SeriesCheck3.Checked = True
        Me.SeriesCheck3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck3.Location = New System.Drawing.Point(399, 7)
        Me.SeriesCheck3.Name = "chkS3"
        Me.SeriesCheck3.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck3.TabIndex = 6
        Me.SeriesCheck3.Text = "체온"
        Me.SeriesCheck3.UseVisualStyleBackColor = True
        '
        'SeriesCheck2
        '
        Me.SeriesCheck2.AutoSize = True
        Me.SeriesCheck2.Checked = True
        Me.SeriesCheck2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck2.Location = New System.Drawing.Point(342, 7)
        Me.SeriesCheck2.Name = "chkS2"
        Me.SeriesCheck2.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck2.TabIndex = 5
        Me.SeriesCheck2.Text = "호흡"
        Me.SeriesCheck2.UseVisualStyleBackColor = True
        '
        'SeriesCheck1
        '
        Me.SeriesCheck1.AutoSize = True
        Me.SeriesCheck1.Checked = True
        Me.SeriesCheck1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck1.Location = New System.Drawing.Point(277, 7)
        Me.SeriesCheck1.Name = "chkS1"
        Me.SeriesCheck1.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck1.TabIndex = 4
        Me.SeriesCheck1.Text = "맥박"
        Me.SeriesCheck1.UseVisualStyleBackColor = True
        '
        'SeriesCheck0
        '
        Me.SeriesCheck0.AutoSize = True
        Me.SeriesCheck0.Checked = True
        Me.SeriesCheck0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeriesCheck0.Location = New System.Drawing.Point(218, 7)
        Me.SeriesCheck0.Name = "chkS0"
        Me.SeriesCheck0.Size = New System.Drawing.Size(48, 16)
        Me.SeriesCheck0.TabIndex = 3
        Me.SeriesCheck0.Text = "혈압"
        Me.SeriesCheck0.UseVisualStyleBackColor = True
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 30)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(56, 18)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "종료일자"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 8)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 2
        Me.LabelX1.Text = "시작일자"
        '
        'EndDateInput
        '
        '
        '
        '
        Me.EndDateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.EndDateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.EndDateInput.ButtonDropDown.Visible = True
        Me.EndDateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.EndDateInput.IsPopupCalendarOpen = False
        Me.EndDateInput.Location = New System.Drawing.Point(76, 29)
        '
        '
        '
        Me.EndDateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.EndDateInput.MonthCalendar.ClearButtonVisible = True
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.EndDateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.DisplayMonth = New Date(2017, 7, 1, 0, 0, 0, 0)
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.EndDateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDateInput.MonthCalendar.TodayButtonVisible = True
        Me.EndDateInput.Name = "dtiEymd"
        Me.EndDateInput.Size = New System.Drawing.Size(136, 21)
        Me.EndDateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.EndDateInput.TabIndex = 0
        '
        'dtiSymd
        '
        '
        '
        '
        Me.dtiSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiSymd.ButtonDropDown.Visible = True
        Me.dtiSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Right
        Me.dtiSymd.IsPopupCalendarOpen = False
        Me.dtiSymd.Location = New System.Drawing.Point(76, 5)
        '
        '
        '
        Me.dtiSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiSymd.MonthCalendar.ClearButtonVisible = True
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.DisplayMonth = New Date(2017, 7, 1, 0, 0, 0, 0)
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtiSymd.Name = "dtiSymd"
        Me.dtiSymd.Size = New System.Drawing.Size(136, 21)
        Me.dtiSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiSymd.TabIndex = 0
        '
        'CellContextMenu
        '
        Me.CellContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.삭제, Me.줄삭제, Me.ToolStripSeparator1, Me.간호기록으로저장, Me.클립보드복사, Me.ToolStripSeparator2, Me.열위치변경})
        Me.CellContextMenu.Name = "ctmsDel"
        Me.CellContextMenu.Size = New System.Drawing.Size(175, 126)
        '
        '삭제
        '
        Me.삭제.Name = "삭제"
        Me.삭제.Size = New System.Drawing.Size(174, 22)
        Me.삭제.Text = "삭제"
        '
        '줄삭제
        '
        Me.줄삭제.Name = "줄삭제"
        Me.줄삭제.Size = New System.Drawing.Size(174, 22)
        Me.줄삭제.Text = "줄삭제"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(171, 6)
        '
        '간호기록으로저장
        '
        Me.간호기록으로저장.Name = "간호기록으로저장"
        Me.간호기록으로저장.Size = New System.Drawing.Size(174, 22)
        Me.간호기록으로저장.Text = "간호기록으로 저장"
        '
        '클립보드복사
        '
        Me.클립보드복사.Name = "클립보드복사"
        Me.클립보드복사.Size = New System.Drawing.Size(174, 22)
        Me.클립보드복사.Text = "클립보드 복사"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(171, 6)
        '
        '열위치변경
        '
        Me.열위치변경.Name = "열위치변경"
        Me.열위치변경.Size = New System.Drawing.Size(174, 22)
        Me.열위치변경.Text = "열 위치 변경"
        '
        'frmVital
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.pnl_Data)
        Me.Controls.Add(Me.tab_main)
        Me.DoubleBuffered = True
        Me.Name = "frmVital"
        Me.Size = New System.Drawing.Size(1039, 789)
        CType(Me.tab_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Data.ResumeLayout(False)
        Me.HistoryPanel.ResumeLayout(False)
        CType(Me.sprVitalHis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVitalHis_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNow.ResumeLayout(False)
        CType(Me.sprVital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprVital_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.dtiFixHm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.pnl_Graph.ResumeLayout(False)
        CType(Me.chtVital, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGraph_Top.ResumeLayout(False)
        Me.pnlGraph_Top.PerformLayout()
        CType(Me.EndDateInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CellContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
