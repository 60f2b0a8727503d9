<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSangGupByungsil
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
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSangGupByungsil))
        Me.sprBs_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.dtpSYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpEYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.txtYuhyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtWeibgu = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.pnl_Top = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.btnStart = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.btnSave = New DevComponents.DotNetBar.ButtonItem()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.MenuBar = New DevComponents.DotNetBar.ContextMenuBar()
        Me.mnuBS = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSangY = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSangN = New DevComponents.DotNetBar.ButtonItem()
        Me.sprBs = New FarPoint.Win.Spread.FpSpread()
        CType(Me.sprBs_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Top.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprBs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprBs_Sheet1
        '
        Me.sprBs_Sheet1.Reset()
        Me.sprBs_Sheet1.SheetName = "Sheet1"
        Me.sprBs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprBs_Sheet1.ColumnCount = 8
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprBs_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "미적용"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "진료실"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "진료실명칭"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "초재진"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "진료시간"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "비고"
        Me.sprBs_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "jrAuto"
        Me.sprBs_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(0).Label = "미적용"
        Me.sprBs_Sheet1.Columns.Get(0).Locked = False
        Me.sprBs_Sheet1.Columns.Get(0).Tag = "미적용"
        Me.sprBs_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(0).Width = 66.0!
        Me.sprBs_Sheet1.Columns.Get(1).CellType = TextCellType7
        Me.sprBs_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(1).Label = "진료일자"
        Me.sprBs_Sheet1.Columns.Get(1).Locked = False
        Me.sprBs_Sheet1.Columns.Get(1).Tag = "진료일자"
        Me.sprBs_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(1).Width = 150.0!
        Me.sprBs_Sheet1.Columns.Get(2).CellType = TextCellType8
        Me.sprBs_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(2).Label = "진료실"
        Me.sprBs_Sheet1.Columns.Get(2).Locked = False
        Me.sprBs_Sheet1.Columns.Get(2).Tag = "진료실"
        Me.sprBs_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(2).Width = 66.0!
        Me.sprBs_Sheet1.Columns.Get(3).CellType = TextCellType9
        Me.sprBs_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(3).Label = "진료실명칭"
        Me.sprBs_Sheet1.Columns.Get(3).Locked = False
        Me.sprBs_Sheet1.Columns.Get(3).Tag = "진료실명칭"
        Me.sprBs_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(3).Width = 114.0!
        Me.sprBs_Sheet1.Columns.Get(4).CellType = TextCellType10
        Me.sprBs_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(4).Label = "초재진"
        Me.sprBs_Sheet1.Columns.Get(4).Locked = False
        Me.sprBs_Sheet1.Columns.Get(4).Tag = "초재진"
        Me.sprBs_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(4).Width = 82.0!
        Me.sprBs_Sheet1.Columns.Get(5).CellType = TextCellType11
        Me.sprBs_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(5).Label = "진료시간"
        Me.sprBs_Sheet1.Columns.Get(5).Locked = False
        Me.sprBs_Sheet1.Columns.Get(5).Tag = "진료시간"
        Me.sprBs_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.Columns.Get(5).Width = 78.0!
        Me.sprBs_Sheet1.Columns.Get(6).CellType = TextCellType12
        Me.sprBs_Sheet1.Columns.Get(6).Label = "비고"
        Me.sprBs_Sheet1.Columns.Get(6).Locked = False
        Me.sprBs_Sheet1.Columns.Get(6).Tag = "비고"
        Me.sprBs_Sheet1.Columns.Get(6).Width = 136.0!
        Me.sprBs_Sheet1.Columns.Get(7).CellType = TextCellType13
        Me.sprBs_Sheet1.Columns.Get(7).Label = "jrAuto"
        Me.sprBs_Sheet1.Columns.Get(7).Locked = False
        Me.sprBs_Sheet1.Columns.Get(7).Tag = "jrauto"
        Me.sprBs_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprBs_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprBs_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprBs_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprBs_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprBs_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprBs_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'dtpSYmd
        '
        '
        '
        '
        Me.dtpSYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpSYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSYmd.ButtonDropDown.Visible = True
        Me.dtpSYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpSYmd.IsPopupCalendarOpen = False
        Me.dtpSYmd.Location = New System.Drawing.Point(520, 3)
        '
        '
        '
        '
        '
        '
        Me.dtpSYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpSYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSYmd.Name = "dtpSYmd"
        Me.dtpSYmd.Size = New System.Drawing.Size(114, 21)
        Me.dtpSYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpSYmd.TabIndex = 64
        Me.dtpSYmd.Value = New Date(2018, 6, 19, 15, 13, 45, 0)
        '
        'dtpEYmd
        '
        '
        '
        '
        Me.dtpEYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dtpEYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEYmd.ButtonDropDown.Visible = True
        Me.dtpEYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpEYmd.IsPopupCalendarOpen = False
        Me.dtpEYmd.Location = New System.Drawing.Point(640, 3)
        '
        '
        '
        '
        '
        '
        Me.dtpEYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtpEYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEYmd.Name = "dtpEYmd"
        Me.dtpEYmd.Size = New System.Drawing.Size(114, 21)
        Me.dtpEYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtpEYmd.TabIndex = 64
        Me.dtpEYmd.Value = New Date(2018, 6, 19, 15, 13, 45, 0)
        '
        'txtYuhyung
        '
        Me.txtYuhyung.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtYuhyung.Border.Class = "TextBoxBorder"
        Me.txtYuhyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYuhyung.Location = New System.Drawing.Point(274, 25)
        Me.txtYuhyung.Name = "txtYuhyung"
        Me.txtYuhyung.PreventEnterBeep = True
        Me.txtYuhyung.ReadOnly = True
        Me.txtYuhyung.Size = New System.Drawing.Size(91, 21)
        Me.txtYuhyung.TabIndex = 62
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelX5.Location = New System.Drawing.Point(192, 25)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(79, 19)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 61
        Me.LabelX5.Text = "유형"
        '
        'txtWeibgu
        '
        Me.txtWeibgu.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtWeibgu.Border.Class = "TextBoxBorder"
        Me.txtWeibgu.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtWeibgu.Location = New System.Drawing.Point(89, 25)
        Me.txtWeibgu.Name = "txtWeibgu"
        Me.txtWeibgu.PreventEnterBeep = True
        Me.txtWeibgu.ReadOnly = True
        Me.txtWeibgu.Size = New System.Drawing.Size(91, 21)
        Me.txtWeibgu.TabIndex = 60
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelX3.Location = New System.Drawing.Point(7, 24)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(79, 19)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 59
        Me.LabelX3.Text = "외/입"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelX1.Location = New System.Drawing.Point(466, 5)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(55, 19)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 57
        Me.LabelX1.Text = "기간"
        '
        'txtChart
        '
        Me.txtChart.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.Location = New System.Drawing.Point(89, 2)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.ReadOnly = True
        Me.txtChart.Size = New System.Drawing.Size(91, 21)
        Me.txtChart.TabIndex = 56
        '
        'txtSuname
        '
        Me.txtSuname.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSuname.Location = New System.Drawing.Point(274, 2)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.ReadOnly = True
        Me.txtSuname.Size = New System.Drawing.Size(142, 21)
        Me.txtSuname.TabIndex = 55
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelX2.Location = New System.Drawing.Point(7, 5)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(79, 19)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 7
        Me.LabelX2.Text = "차트번호"
        '
        'pnl_Top
        '
        Me.pnl_Top.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_Top.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_Top.Controls.Add(Me.dtpSYmd)
        Me.pnl_Top.Controls.Add(Me.dtpEYmd)
        Me.pnl_Top.Controls.Add(Me.txtYuhyung)
        Me.pnl_Top.Controls.Add(Me.LabelX5)
        Me.pnl_Top.Controls.Add(Me.txtWeibgu)
        Me.pnl_Top.Controls.Add(Me.LabelX3)
        Me.pnl_Top.Controls.Add(Me.LabelX1)
        Me.pnl_Top.Controls.Add(Me.txtChart)
        Me.pnl_Top.Controls.Add(Me.txtSuname)
        Me.pnl_Top.Controls.Add(Me.LabelX2)
        Me.pnl_Top.Controls.Add(Me.LabelX4)
        Me.pnl_Top.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Top.Location = New System.Drawing.Point(0, 34)
        Me.pnl_Top.Name = "pnl_Top"
        Me.pnl_Top.Size = New System.Drawing.Size(835, 49)
        '
        '
        '
        Me.pnl_Top.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_Top.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_Top.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_Top.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_Top.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_Top.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_Top.Style.GradientAngle = 90
        Me.pnl_Top.TabIndex = 351
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelX4.Location = New System.Drawing.Point(190, 4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(87, 19)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 8
        Me.LabelX4.Text = "수진자명"
        '
        'btnExit
        '
        Me.btnExit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.Text = "종료"
        '
        'btnStart
        '
        Me.btnStart.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Symbol = ChrW(&HF01D)
        Me.btnStart.Text = "시작"
        '
        'ItemPanel1
        '
        '
        '
        '
        Me.ItemPanel1.BackgroundStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ItemPanel1.BackgroundStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(199, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ItemPanel1.BackgroundStyle.BackColorGradientAngle = 90
        Me.ItemPanel1.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ItemPanel1.DragDropSupport = True
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnStart, Me.btnSave, Me.btnExit})
        Me.ItemPanel1.ItemSpacing = 3
        Me.ItemPanel1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.ItemPanel1.Location = New System.Drawing.Point(611, 0)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(224, 34)
        Me.ItemPanel1.TabIndex = 42
        Me.ItemPanel1.Text = "ItemPanel1"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.Text = "저장"
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.MenuBar)
        Me.pnlTop.Controls.Add(Me.ItemPanel1)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(835, 34)
        '
        '
        '
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.Font = New System.Drawing.Font("돋움", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.Style.MarginLeft = 10
        Me.pnlTop.TabIndex = 350
        Me.pnlTop.Text = "상급병실료 미적용 등록"
        '
        'MenuBar
        '
        Me.MenuBar.AntiAlias = True
        Me.MenuBar.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.MenuBar.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.MenuBar.IsMaximized = False
        Me.MenuBar.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuBS})
        Me.MenuBar.Location = New System.Drawing.Point(286, 4)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(235, 27)
        Me.MenuBar.Stretch = True
        Me.MenuBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.MenuBar.TabIndex = 359
        Me.MenuBar.TabStop = False
        Me.MenuBar.Text = "ContextMenuBar1"
        '
        'mnuBS
        '
        Me.mnuBS.AutoExpandOnClick = True
        Me.mnuBS.Name = "mnuBS"
        Me.mnuBS.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnSangY, Me.btnSangN})
        Me.mnuBS.Tag = "삭제"
        Me.mnuBS.Text = "상급병실"
        '
        'btnSangY
        '
        Me.btnSangY.Name = "btnSangY"
        Me.btnSangY.SymbolSize = 15.0!
        Me.btnSangY.Tag = "0"
        Me.btnSangY.Text = "상급병실 적용"
        '
        'btnSangN
        '
        Me.btnSangN.Name = "btnSangN"
        Me.btnSangN.Tag = "1"
        Me.btnSangN.Text = "상급병실 미적용"
        '
        'sprBs
        '
        Me.sprBs.AccessibleDescription = "sprBs, Sheet1, Row 0, Column 0, "
        Me.sprBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprBs.Location = New System.Drawing.Point(0, 83)
        Me.sprBs.Name = "sprBs"
        Me.sprBs.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprBs_Sheet1})
        Me.sprBs.Size = New System.Drawing.Size(835, 422)
        Me.sprBs.TabIndex = 352
        '
        'frmSangGupByungsil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 505)
        Me.Controls.Add(Me.sprBs)
        Me.Controls.Add(Me.pnl_Top)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSangGupByungsil"
        Me.Text = "상급병실료 미적용 등록"
        CType(Me.sprBs_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Top.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprBs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprBs_Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents dtpSYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Public WithEvents dtpEYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents txtYuhyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtWeibgu As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSuname As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnl_Top As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnStart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprBs As FarPoint.Win.Spread.FpSpread
    Friend WithEvents MenuBar As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents mnuBS As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSangY As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSangN As DevComponents.DotNetBar.ButtonItem
End Class
