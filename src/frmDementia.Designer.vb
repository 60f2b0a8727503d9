<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDementia
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Me.spr_Dementia = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Dementia_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnl_Dementia = New System.Windows.Forms.Panel()
        Me.btnCancel_Dementia = New DevComponents.DotNetBar.ButtonX()
        Me.txtMMSE_Dementia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCDR_Dementia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dtiSymd_Dementia = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtiEymd_Dementia = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnSave_Dementia = New DevComponents.DotNetBar.ButtonX()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtGDS_Dementia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.취소ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.spr_Dementia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Dementia_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Dementia.SuspendLayout()
        CType(Me.dtiSymd_Dementia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiEymd_Dementia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'spr_Dementia
        '
        Me.spr_Dementia.AccessibleDescription = "spr_Dementia, Sheet1, Row 0, Column 0, "
        Me.spr_Dementia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_Dementia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_Dementia.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Dementia.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spr_Dementia.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.spr_Dementia.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_Dementia.Location = New System.Drawing.Point(0, 54)
        Me.spr_Dementia.Name = "spr_Dementia"
        Me.spr_Dementia.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Dementia_Sheet1})
        Me.spr_Dementia.Size = New System.Drawing.Size(424, 183)
        Me.spr_Dementia.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.spr_Dementia.TabIndex = 4
        Me.spr_Dementia.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Dementia.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.spr_Dementia.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'spr_Dementia_Sheet1
        '
        Me.spr_Dementia_Sheet1.Reset()
        Me.spr_Dementia_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Dementia_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Dementia_Sheet1.ColumnCount = 7
        Me.spr_Dementia_Sheet1.ColumnHeader.RowCount = 2
        Me.spr_Dementia_Sheet1.RowCount = 1
        Me.spr_Dementia_Sheet1.RowHeader.ColumnCount = 0
        Me.spr_Dementia_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.spr_Dementia_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.spr_Dementia_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "외/입"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "검사일자"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 3
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "결과값"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "종료일자"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "담당자"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "MMSE"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "CDR"
        Me.spr_Dementia_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "GDS"
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.spr_Dementia_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(0).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(0).Tag = "외/입"
        Me.spr_Dementia_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(0).Width = 37.0!
        Me.spr_Dementia_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(1).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(1).Tag = "검사일자"
        Me.spr_Dementia_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(1).Width = 75.0!
        Me.spr_Dementia_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Dementia_Sheet1.Columns.Get(2).Label = "MMSE"
        Me.spr_Dementia_Sheet1.Columns.Get(2).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(2).Tag = "MMSE"
        Me.spr_Dementia_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(2).Width = 50.0!
        Me.spr_Dementia_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Dementia_Sheet1.Columns.Get(3).Label = "CDR"
        Me.spr_Dementia_Sheet1.Columns.Get(3).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(3).Tag = "CDR"
        Me.spr_Dementia_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(3).Width = 50.0!
        Me.spr_Dementia_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.spr_Dementia_Sheet1.Columns.Get(4).Label = "GDS"
        Me.spr_Dementia_Sheet1.Columns.Get(4).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(4).Tag = "GDS"
        Me.spr_Dementia_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(4).Width = 50.0!
        Me.spr_Dementia_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(5).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(5).Tag = "종료일자"
        Me.spr_Dementia_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(5).Width = 75.0!
        Me.spr_Dementia_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_Dementia_Sheet1.Columns.Get(6).Locked = True
        Me.spr_Dementia_Sheet1.Columns.Get(6).Tag = "담당자"
        Me.spr_Dementia_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_Dementia_Sheet1.Columns.Get(6).Width = 68.0!
        Me.spr_Dementia_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.DefaultStyle.Locked = False
        Me.spr_Dementia_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.spr_Dementia_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.spr_Dementia_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.spr_Dementia_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Dementia_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Dementia_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Dementia_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Dementia_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.spr_Dementia_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        ' Be sure and save your state using "Always save state"
        Me.spr_Dementia_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnl_Dementia
        '
        Me.pnl_Dementia.Controls.Add(Me.btnCancel_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.txtMMSE_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.txtCDR_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.dtiSymd_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.dtiEymd_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.btnSave_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.Label22)
        Me.pnl_Dementia.Controls.Add(Me.txtGDS_Dementia)
        Me.pnl_Dementia.Controls.Add(Me.Label24)
        Me.pnl_Dementia.Controls.Add(Me.Label23)
        Me.pnl_Dementia.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl_Dementia.Location = New System.Drawing.Point(0, 0)
        Me.pnl_Dementia.Name = "pnl_Dementia"
        Me.pnl_Dementia.Size = New System.Drawing.Size(424, 54)
        Me.pnl_Dementia.TabIndex = 3
        '
        'btnCancel_Dementia
        '
        Me.btnCancel_Dementia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel_Dementia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel_Dementia.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnCancel_Dementia.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnCancel_Dementia.Location = New System.Drawing.Point(330, 28)
        Me.btnCancel_Dementia.Name = "btnCancel_Dementia"
        Me.btnCancel_Dementia.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel_Dementia.Size = New System.Drawing.Size(87, 21)
        Me.btnCancel_Dementia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancel_Dementia.TabIndex = 73
        Me.btnCancel_Dementia.Text = "취소"
        Me.btnCancel_Dementia.TextColor = System.Drawing.Color.White
        '
        'txtMMSE_Dementia
        '
        Me.txtMMSE_Dementia.Border.Class = "TextBoxBorder"
        Me.txtMMSE_Dementia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMMSE_Dementia.Location = New System.Drawing.Point(183, 28)
        Me.txtMMSE_Dementia.Name = "txtMMSE_Dementia"
        Me.txtMMSE_Dementia.PreventEnterBeep = True
        Me.txtMMSE_Dementia.Size = New System.Drawing.Size(45, 21)
        Me.txtMMSE_Dementia.TabIndex = 68
        Me.txtMMSE_Dementia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCDR_Dementia
        '
        Me.txtCDR_Dementia.Border.Class = "TextBoxBorder"
        Me.txtCDR_Dementia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCDR_Dementia.Location = New System.Drawing.Point(231, 28)
        Me.txtCDR_Dementia.Name = "txtCDR_Dementia"
        Me.txtCDR_Dementia.PreventEnterBeep = True
        Me.txtCDR_Dementia.Size = New System.Drawing.Size(45, 21)
        Me.txtCDR_Dementia.TabIndex = 70
        Me.txtCDR_Dementia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'dtiSymd_Dementia
        '
        Me.dtiSymd_Dementia.AllowEmptyState = False
        '
        '
        '
        Me.dtiSymd_Dementia.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiSymd_Dementia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_Dementia.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiSymd_Dementia.ButtonDropDown.Visible = True
        Me.dtiSymd_Dementia.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiSymd_Dementia.IsPopupCalendarOpen = False
        Me.dtiSymd_Dementia.Location = New System.Drawing.Point(46, 5)
        '
        '
        '
        '
        '
        '
        Me.dtiSymd_Dementia.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_Dementia.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiSymd_Dementia.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiSymd_Dementia.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_Dementia.MonthCalendar.DisplayMonth = New Date(2019, 4, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiSymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarTitleBackground2
        Me.dtiSymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiSymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarTitleBackground
        Me.dtiSymd_Dementia.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiSymd_Dementia.MonthCalendar.TodayButtonVisible = True
        Me.dtiSymd_Dementia.Name = "dtiSymd_Dementia"
        Me.dtiSymd_Dementia.Size = New System.Drawing.Size(117, 21)
        Me.dtiSymd_Dementia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtiSymd_Dementia.TabIndex = 63
        '
        'dtiEymd_Dementia
        '
        Me.dtiEymd_Dementia.AllowEmptyState = False
        '
        '
        '
        Me.dtiEymd_Dementia.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiEymd_Dementia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd_Dementia.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiEymd_Dementia.ButtonDropDown.Visible = True
        Me.dtiEymd_Dementia.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiEymd_Dementia.IsPopupCalendarOpen = False
        Me.dtiEymd_Dementia.Location = New System.Drawing.Point(207, 5)
        '
        '
        '
        '
        '
        '
        Me.dtiEymd_Dementia.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd_Dementia.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiEymd_Dementia.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiEymd_Dementia.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd_Dementia.MonthCalendar.DisplayMonth = New Date(2019, 4, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiEymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarTitleBackground2
        Me.dtiEymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiEymd_Dementia.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.CalendarTitleBackground
        Me.dtiEymd_Dementia.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiEymd_Dementia.MonthCalendar.TodayButtonVisible = True
        Me.dtiEymd_Dementia.Name = "dtiEymd_Dementia"
        Me.dtiEymd_Dementia.Size = New System.Drawing.Size(117, 21)
        Me.dtiEymd_Dementia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtiEymd_Dementia.TabIndex = 64
        '
        'btnSave_Dementia
        '
        Me.btnSave_Dementia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave_Dementia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave_Dementia.BackColor = System.Drawing.SystemColors.Highlight
        Me.btnSave_Dementia.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnSave_Dementia.Location = New System.Drawing.Point(330, 5)
        Me.btnSave_Dementia.Name = "btnSave_Dementia"
        Me.btnSave_Dementia.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave_Dementia.Size = New System.Drawing.Size(87, 21)
        Me.btnSave_Dementia.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnSave_Dementia.TabIndex = 62
        Me.btnSave_Dementia.Text = "저장"
        Me.btnSave_Dementia.TextColor = System.Drawing.Color.White
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 12)
        Me.Label22.TabIndex = 65
        Me.Label22.Text = "검사일"
        '
        'txtGDS_Dementia
        '
        Me.txtGDS_Dementia.Border.Class = "TextBoxBorder"
        Me.txtGDS_Dementia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGDS_Dementia.Location = New System.Drawing.Point(279, 28)
        Me.txtGDS_Dementia.Name = "txtGDS_Dementia"
        Me.txtGDS_Dementia.PreventEnterBeep = True
        Me.txtGDS_Dementia.Size = New System.Drawing.Size(45, 21)
        Me.txtGDS_Dementia.TabIndex = 72
        Me.txtGDS_Dementia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(56, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(121, 12)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "MMSE / CDR / GDS"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(166, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 12)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "종료일"
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.취소ToolStripMenuItem})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(99, 26)
        '
        '취소ToolStripMenuItem
        '
        Me.취소ToolStripMenuItem.Name = "취소ToolStripMenuItem"
        Me.취소ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.취소ToolStripMenuItem.Text = "취소"
        '
        'frmDementia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.spr_Dementia)
        Me.Controls.Add(Me.pnl_Dementia)
        Me.Name = "frmDementia"
        Me.Size = New System.Drawing.Size(424, 237)
        CType(Me.spr_Dementia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Dementia_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Dementia.ResumeLayout(False)
        Me.pnl_Dementia.PerformLayout()
        CType(Me.dtiSymd_Dementia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiEymd_Dementia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spr_Dementia As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Dementia_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnl_Dementia As Panel
    Friend WithEvents txtMMSE_Dementia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCDR_Dementia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents dtiSymd_Dementia As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiEymd_Dementia As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label22 As Label
    Friend WithEvents txtGDS_Dementia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents ctms As ContextMenuStrip
    Friend WithEvents 취소ToolStripMenuItem As ToolStripMenuItem
    Public WithEvents btnCancel_Dementia As DevComponents.DotNetBar.ButtonX
    Public WithEvents btnSave_Dementia As DevComponents.DotNetBar.ButtonX
End Class
