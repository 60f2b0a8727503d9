<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNsBatchAdd
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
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
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnListClear = New DevComponents.DotNetBar.ButtonX()
        Me.chkImportant1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dtiTime = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.cmbNShift = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.tpnl = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNeyong1 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtNeyong2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtNeyong1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlGanho1 = New System.Windows.Forms.Panel()
        Me.sprNeyong1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprNeyong1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optRepeat1 = New System.Windows.Forms.RadioButton()
        Me.optRepeat2 = New System.Windows.Forms.RadioButton()
        Me.PanelEx2.SuspendLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpnl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlGanho1.SuspendLayout()
        CType(Me.sprNeyong1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprNeyong1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.btnListClear)
        Me.PanelEx2.Controls.Add(Me.chkImportant1)
        Me.PanelEx2.Controls.Add(Me.dtiTime)
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.cmbNShift)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1060, 32)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 9
        '
        'btnListClear
        '
        Me.btnListClear.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnListClear.BackColor = System.Drawing.Color.SteelBlue
        Me.btnListClear.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnListClear.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnListClear.Location = New System.Drawing.Point(6, 5)
        Me.btnListClear.Name = "btnListClear"
        Me.btnListClear.Size = New System.Drawing.Size(124, 23)
        Me.btnListClear.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnListClear.TabIndex = 186
        Me.btnListClear.Text = "환자리스트 초기화"
        Me.btnListClear.TextColor = System.Drawing.Color.White
        '
        'chkImportant1
        '
        Me.chkImportant1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImportant1.AutoSize = True
        '
        '
        '
        Me.chkImportant1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkImportant1.Location = New System.Drawing.Point(669, 8)
        Me.chkImportant1.Name = "chkImportant1"
        Me.chkImportant1.Size = New System.Drawing.Size(51, 18)
        Me.chkImportant1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.chkImportant1.TabIndex = 185
        Me.chkImportant1.Text = "중요"
        '
        'dtiTime
        '
        Me.dtiTime.AllowEmptyState = False
        Me.dtiTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dtiTime.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiTime.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiTime.CustomFormat = "HH:mm"
        Me.dtiTime.Format = DevComponents.Editors.eDateTimePickerFormat.Custom
        Me.dtiTime.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiTime.IsPopupCalendarOpen = False
        Me.dtiTime.Location = New System.Drawing.Point(728, 6)
        '
        '
        '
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
        Me.dtiTime.MonthCalendar.DisplayMonth = New Date(2019, 4, 1, 0, 0, 0, 0)
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiTime.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiTime.MonthCalendar.TodayButtonVisible = True
        Me.dtiTime.Name = "dtiTime"
        Me.dtiTime.Size = New System.Drawing.Size(71, 21)
        Me.dtiTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtiTime.TabIndex = 184
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.btnSave.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSave.Location = New System.Drawing.Point(932, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(124, 23)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnSave.TabIndex = 183
        Me.btnSave.Text = "간호기록일괄저장"
        Me.btnSave.TextColor = System.Drawing.Color.White
        '
        'cmbNShift
        '
        Me.cmbNShift.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNShift.DisplayMember = "Text"
        Me.cmbNShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbNShift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNShift.FormattingEnabled = True
        Me.cmbNShift.ItemHeight = 16
        Me.cmbNShift.Location = New System.Drawing.Point(805, 6)
        Me.cmbNShift.Name = "cmbNShift"
        Me.cmbNShift.Size = New System.Drawing.Size(121, 22)
        Me.cmbNShift.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmbNShift.TabIndex = 0
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0, "
        Me.sprList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Left
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprList.Location = New System.Drawing.Point(0, 32)
        Me.sprList.Name = "sprList"
        Me.sprList.PaintSelectionHeader = False
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(381, 499)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprList.TabIndex = 10
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 7
        Me.sprList_Sheet1.ColumnHeader.RowCount = 2
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 7
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("돋움", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "              환자 리스트"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "수진자명"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "유형"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "성별"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "입원일자"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Height = 34.0!
        Me.sprList_Sheet1.Columns.Get(0).Label = "병실"
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).Tag = "병실"
        Me.sprList_Sheet1.Columns.Get(0).Width = 83.0!
        Me.sprList_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprList_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.sprList_Sheet1.Columns.Get(3).Label = "유형"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "유형"
        Me.sprList_Sheet1.Columns.Get(3).Width = 46.0!
        Me.sprList_Sheet1.Columns.Get(4).Label = "성별"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "성별"
        Me.sprList_Sheet1.Columns.Get(4).Width = 35.0!
        Me.sprList_Sheet1.Columns.Get(5).Label = "나이"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "나이"
        Me.sprList_Sheet1.Columns.Get(5).Width = 42.0!
        Me.sprList_Sheet1.Columns.Get(6).Label = "입원일자"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "입원일자"
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Splitter3
        '
        Me.Splitter3.Location = New System.Drawing.Point(381, 32)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 499)
        Me.Splitter3.TabIndex = 14
        Me.Splitter3.TabStop = False
        '
        'tpnl
        '
        Me.tpnl.ColumnCount = 2
        Me.tpnl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tpnl.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tpnl.Controls.Add(Me.lblNeyong1, 0, 0)
        Me.tpnl.Controls.Add(Me.Label24, 1, 0)
        Me.tpnl.Controls.Add(Me.txtNeyong2, 1, 1)
        Me.tpnl.Controls.Add(Me.Panel1, 0, 1)
        Me.tpnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tpnl.Location = New System.Drawing.Point(384, 32)
        Me.tpnl.Name = "tpnl"
        Me.tpnl.RowCount = 2
        Me.tpnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 4.718693!))
        Me.tpnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 95.2813!))
        Me.tpnl.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tpnl.Size = New System.Drawing.Size(676, 499)
        Me.tpnl.TabIndex = 16
        '
        'lblNeyong1
        '
        Me.lblNeyong1.BackColor = System.Drawing.Color.Transparent
        Me.lblNeyong1.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNeyong1.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblNeyong1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNeyong1.Location = New System.Drawing.Point(3, 0)
        Me.lblNeyong1.Name = "lblNeyong1"
        Me.lblNeyong1.Size = New System.Drawing.Size(332, 23)
        Me.lblNeyong1.TabIndex = 1
        Me.lblNeyong1.Text = "간호문제"
        Me.lblNeyong1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label24.Location = New System.Drawing.Point(341, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(332, 23)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "간호활동"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNeyong2
        '
        Me.txtNeyong2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong2.Border.BorderBottomWidth = 1
        Me.txtNeyong2.Border.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.txtNeyong2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong2.Border.BorderLeftWidth = 1
        Me.txtNeyong2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong2.Border.BorderRightWidth = 1
        Me.txtNeyong2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong2.Border.BorderTopWidth = 1
        Me.txtNeyong2.Border.Class = "TextBoxBorder"
        Me.txtNeyong2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNeyong2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNeyong2.Location = New System.Drawing.Point(341, 26)
        Me.txtNeyong2.Multiline = True
        Me.txtNeyong2.Name = "txtNeyong2"
        Me.txtNeyong2.PreventEnterBeep = True
        Me.txtNeyong2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNeyong2.Size = New System.Drawing.Size(332, 470)
        Me.txtNeyong2.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtNeyong1)
        Me.Panel1.Controls.Add(Me.pnlGanho1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(332, 470)
        Me.Panel1.TabIndex = 9
        '
        'txtNeyong1
        '
        Me.txtNeyong1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong1.Border.BorderBottomWidth = 1
        Me.txtNeyong1.Border.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.txtNeyong1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong1.Border.BorderLeftWidth = 1
        Me.txtNeyong1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong1.Border.BorderRightWidth = 1
        Me.txtNeyong1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtNeyong1.Border.BorderTopWidth = 1
        Me.txtNeyong1.Border.Class = "TextBoxBorder"
        Me.txtNeyong1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNeyong1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNeyong1.Location = New System.Drawing.Point(0, 258)
        Me.txtNeyong1.Multiline = True
        Me.txtNeyong1.Name = "txtNeyong1"
        Me.txtNeyong1.PreventEnterBeep = True
        Me.txtNeyong1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNeyong1.Size = New System.Drawing.Size(332, 212)
        Me.txtNeyong1.TabIndex = 23
        '
        'pnlGanho1
        '
        Me.pnlGanho1.Controls.Add(Me.sprNeyong1)
        Me.pnlGanho1.Controls.Add(Me.GroupBox2)
        Me.pnlGanho1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlGanho1.Location = New System.Drawing.Point(0, 0)
        Me.pnlGanho1.Name = "pnlGanho1"
        Me.pnlGanho1.Size = New System.Drawing.Size(332, 258)
        Me.pnlGanho1.TabIndex = 22
        '
        'sprNeyong1
        '
        Me.sprNeyong1.AccessibleDescription = "sprNeyong1, Sheet1, Row 0, Column 0, "
        Me.sprNeyong1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNeyong1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprNeyong1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNeyong1.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer3.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer3.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprNeyong1.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprNeyong1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprNeyong1.Location = New System.Drawing.Point(0, 37)
        Me.sprNeyong1.Name = "sprNeyong1"
        Me.sprNeyong1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNeyong1_Sheet1})
        Me.sprNeyong1.Size = New System.Drawing.Size(332, 221)
        Me.sprNeyong1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprNeyong1.TabIndex = 29
        Me.sprNeyong1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprNeyong1.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer4.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer4.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprNeyong1.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        '
        'sprNeyong1_Sheet1
        '
        Me.sprNeyong1_Sheet1.Reset()
        Me.sprNeyong1_Sheet1.SheetName = "Sheet1"
        Me.sprNeyong1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNeyong1_Sheet1.ColumnCount = 1
        Me.sprNeyong1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ColumnHeader.Rows.Get(0).Height = 3.0!
        TextCellType1.MaxLength = 500
        Me.sprNeyong1_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprNeyong1_Sheet1.Columns.Get(0).Label = " "
        Me.sprNeyong1_Sheet1.Columns.Get(0).Tag = "내용"
        Me.sprNeyong1_Sheet1.Columns.Get(0).Width = 499.0!
        Me.sprNeyong1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.Rows.Default.Height = 16.0!
        Me.sprNeyong1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprNeyong1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.[Default]
        Me.sprNeyong1_Sheet1.SheetCornerStyle.Locked = False
        Me.sprNeyong1_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprNeyong1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.[Default]
        Me.sprNeyong1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optRepeat1)
        Me.GroupBox2.Controls.Add(Me.optRepeat2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(332, 37)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Repeat"
        '
        'optRepeat1
        '
        Me.optRepeat1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optRepeat1.AutoSize = True
        Me.optRepeat1.Checked = True
        Me.optRepeat1.Location = New System.Drawing.Point(226, 14)
        Me.optRepeat1.Name = "optRepeat1"
        Me.optRepeat1.Size = New System.Drawing.Size(47, 16)
        Me.optRepeat1.TabIndex = 9
        Me.optRepeat1.TabStop = True
        Me.optRepeat1.Text = "추가"
        Me.optRepeat1.UseVisualStyleBackColor = True
        '
        'optRepeat2
        '
        Me.optRepeat2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optRepeat2.AutoSize = True
        Me.optRepeat2.Location = New System.Drawing.Point(279, 14)
        Me.optRepeat2.Name = "optRepeat2"
        Me.optRepeat2.Size = New System.Drawing.Size(47, 16)
        Me.optRepeat2.TabIndex = 10
        Me.optRepeat2.Text = "삽입"
        Me.optRepeat2.UseVisualStyleBackColor = True
        '
        'frmNsBatchAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tpnl)
        Me.Controls.Add(Me.Splitter3)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.PanelEx2)
        Me.Name = "frmNsBatchAdd"
        Me.Size = New System.Drawing.Size(1060, 531)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.dtiTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpnl.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlGanho1.ResumeLayout(False)
        CType(Me.sprNeyong1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprNeyong1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents dtiTime As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents cmbNShift As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents tpnl As TableLayoutPanel
    Friend WithEvents lblNeyong1 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents chkImportant1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtNeyong2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnListClear As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pnlGanho1 As Panel
    Friend WithEvents txtNeyong1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents sprNeyong1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNeyong1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents optRepeat1 As RadioButton
    Friend WithEvents optRepeat2 As RadioButton
    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX
End Class
