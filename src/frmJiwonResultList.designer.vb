Partial Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType10 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer10 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer11 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer12 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer13 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer14 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType111 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType112 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJiwonResultList))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbByungDong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.lab_Chart = New DevComponents.DotNetBar.LabelX()
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mPrint = New DevComponents.DotNetBar.ButtonX()
        Me.tab_Main = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_GamsaResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_GamsaResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_BloodResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_BloodResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_PanDokResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_PanDokResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_BangsaResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_BangsaResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.dt_Symd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.EndDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.PanelEx1.SuspendLayout()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Main.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.spr_GamsaResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_GamsaResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.spr_BloodResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BloodResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.spr_PanDokResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_PanDokResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.spr_BangsaResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BangsaResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_Symd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.PictureZoomEffect = False
        EnhancedRowHeaderRenderer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.PictureZoomEffect = False
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer2.ZoomFactor = 1.0!
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.PictureZoomEffect = False
        EnhancedRowHeaderRenderer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer3.ZoomFactor = 1.0!
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.dt_Symd)
        Me.PanelEx1.Controls.Add(Me.EndDate)
        Me.PanelEx1.Controls.Add(Me.cmbByungDong)
        Me.PanelEx1.Controls.Add(Me.cmbJinchal)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.lab_Chart)
        Me.PanelEx1.Controls.Add(Me.btn_mSearch)
        Me.PanelEx1.Controls.Add(Me.btn_mExit)
        Me.PanelEx1.Controls.Add(Me.btn_mExcel)
        Me.PanelEx1.Controls.Add(Me.btn_mPrint)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1264, 56)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 8
        '
        'cmbByungDong
        '
        Me.cmbByungDong.DisplayMember = "Text"
        Me.cmbByungDong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbByungDong.FormattingEnabled = True
        Me.cmbByungDong.ItemHeight = 15
        Me.cmbByungDong.Location = New System.Drawing.Point(282, 28)
        Me.cmbByungDong.Name = "cmbByungDong"
        Me.cmbByungDong.Size = New System.Drawing.Size(121, 21)
        Me.cmbByungDong.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbByungDong.TabIndex = 126
        '
        'cmbJinchal
        '
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 15
        Me.cmbJinchal.Location = New System.Drawing.Point(93, 29)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(121, 21)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 125
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX1.Location = New System.Drawing.Point(221, 31)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 119
        Me.LabelX1.Text = "병동"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX2.Location = New System.Drawing.Point(12, 32)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(67, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 119
        Me.LabelX2.Text = "진료실"
        '
        'lab_Chart
        '
        Me.lab_Chart.AutoSize = True
        Me.lab_Chart.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lab_Chart.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_Chart.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Chart.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lab_Chart.Location = New System.Drawing.Point(12, 5)
        Me.lab_Chart.Name = "lab_Chart"
        Me.lab_Chart.Size = New System.Drawing.Size(79, 18)
        Me.lab_Chart.Symbol = ChrW(&HF0DA)
        Me.lab_Chart.SymbolSize = 10.0!
        Me.lab_Chart.TabIndex = 119
        Me.lab_Chart.Text = "출력일자"
        '
        'btn_mSearch
        '
        Me.btn_mSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSearch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mSearch.Location = New System.Drawing.Point(957, 4)
        Me.btn_mSearch.Name = "btn_mSearch"
        Me.btn_mSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSearch.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mSearch.Symbol = ChrW(&HF002)
        Me.btn_mSearch.SymbolSize = 15.0!
        Me.btn_mSearch.TabIndex = 127
        Me.btn_mSearch.Text = "조회"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExit.Location = New System.Drawing.Point(1187, 4)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 88
        Me.btn_mExit.Text = "종료"
        '
        'btn_mExcel
        '
        Me.btn_mExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExcel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExcel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExcel.Location = New System.Drawing.Point(1110, 5)
        Me.btn_mExcel.Name = "btn_mExcel"
        Me.btn_mExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExcel.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mExcel.Symbol = ChrW(&HF0CE)
        Me.btn_mExcel.SymbolSize = 15.0!
        Me.btn_mExcel.TabIndex = 86
        Me.btn_mExcel.Text = "엑셀"
        '
        'btn_mPrint
        '
        Me.btn_mPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mPrint.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mPrint.Location = New System.Drawing.Point(1034, 4)
        Me.btn_mPrint.Name = "btn_mPrint"
        Me.btn_mPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mPrint.Size = New System.Drawing.Size(75, 45)
        Me.btn_mPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_mPrint.Symbol = ChrW(&HF02F)
        Me.btn_mPrint.SymbolSize = 15.0!
        Me.btn_mPrint.TabIndex = 86
        Me.btn_mPrint.Text = "출력"
        '
        'tab_Main
        '
        '
        '
        '
        '
        Me.tab_Main.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tab_Main.ControlBox.MenuBox.Name = ""
        Me.tab_Main.ControlBox.Name = ""
        Me.tab_Main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_Main.ControlBox.MenuBox, Me.tab_Main.ControlBox.CloseBox})
        Me.tab_Main.ControlBox.Visible = False
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel1)
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel4)
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel3)
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel2)
        Me.tab_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab_Main.Location = New System.Drawing.Point(0, 56)
        Me.tab_Main.Name = "tab_Main"
        Me.tab_Main.ReorderTabsEnabled = True
        Me.tab_Main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tab_Main.SelectedTabIndex = 3
        Me.tab_Main.Size = New System.Drawing.Size(1264, 805)
        Me.tab_Main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_Main.TabIndex = 9
        Me.tab_Main.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.SingleLineFit
        Me.tab_Main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2, Me.SuperTabItem3, Me.SuperTabItem4})
        Me.tab_Main.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.spr_GamsaResult)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1264, 777)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'spr_GamsaResult
        '
        Me.spr_GamsaResult.AccessibleDescription = "spr_GamsaResult, Sheet1, Row 0, Column 0, "
        Me.spr_GamsaResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_GamsaResult.FocusRenderer = FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer
        Me.spr_GamsaResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_GamsaResult.HorizontalScrollBar.Name = ""
        Me.spr_GamsaResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_GamsaResult.HorizontalScrollBar.TabIndex = 23
        Me.spr_GamsaResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_GamsaResult.Name = "spr_GamsaResult"
        Me.spr_GamsaResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_GamsaResult_Sheet1})
        Me.spr_GamsaResult.Size = New System.Drawing.Size(1264, 777)
        Me.spr_GamsaResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_GamsaResult.TabIndex = 0
        '
        'spr_GamsaResult.VerticalScrollBar
        '
        Me.spr_GamsaResult.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_GamsaResult.VerticalScrollBar.Name = ""
        Me.spr_GamsaResult.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_GamsaResult.VerticalScrollBar.TabIndex = 24
        '
        'spr_GamsaResult_Sheet1
        '
        Me.spr_GamsaResult_Sheet1.Reset()
        Me.spr_GamsaResult_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_GamsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_GamsaResult_Sheet1.ColumnCount = 25
        Me.spr_GamsaResult_Sheet1.RowCount = 50
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "병동"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "유형"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "수진자"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외입"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료실"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "코드"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "명칭"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "C"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "검사명칭"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "결과치"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "단위"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "정상범위"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "검사일자"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "검체"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "검사코드"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "위탁"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "USER"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "검사담당"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "equipno"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "gdauto"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "laauto"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "lachk"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Tag = "처방일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Width = 80.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Label = "병동"
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Tag = "병동"
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Width = 61.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Tag = "차트번호"
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Width = 83.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Label = "유형"
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Tag = "유형"
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Label = "수진자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Tag = "수진자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Width = 77.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Label = "외입"
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Tag = "외입"
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Label = "진료실"
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Tag = "진료실"
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Width = 70.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).Label = "코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).Tag = "코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).Width = 95.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Label = "명칭"
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Tag = "명칭"
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Width = 239.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).CellType = CheckBoxCellType10
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Label = "C"
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Tag = "C"
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Width = 19.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Label = "검사명칭"
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Tag = "검사명칭"
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Width = 88.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Label = "결과치"
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Tag = "결과치"
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Width = 119.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Label = "단위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Tag = "단위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Width = 31.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Label = "정상범위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Tag = "정상범위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Width = 96.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Label = "검사일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Tag = "검사일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Width = 96.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).Label = "검체"
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).Tag = "검체"
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).Label = "검사코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).Tag = "검사코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(17).Label = "위탁"
        Me.spr_GamsaResult_Sheet1.Columns.Get(17).Tag = "위탁"
        Me.spr_GamsaResult_Sheet1.Columns.Get(18).Label = "USER"
        Me.spr_GamsaResult_Sheet1.Columns.Get(18).Tag = "USER"
        Me.spr_GamsaResult_Sheet1.Columns.Get(18).Width = 39.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(19).Label = "검사담당"
        Me.spr_GamsaResult_Sheet1.Columns.Get(19).Tag = "검사담당"
        Me.spr_GamsaResult_Sheet1.Columns.Get(20).Label = "equipno"
        Me.spr_GamsaResult_Sheet1.Columns.Get(20).Tag = "equipno"
        Me.spr_GamsaResult_Sheet1.Columns.Get(20).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(21).Label = "gdauto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(21).Tag = "gdauto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(21).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(22).Label = "laauto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(22).Tag = "laauto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(22).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(23).Label = "lachk"
        Me.spr_GamsaResult_Sheet1.Columns.Get(23).Tag = "lachk"
        Me.spr_GamsaResult_Sheet1.Columns.Get(23).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(24).Visible = False
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer10.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer10.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer10.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer10.Name = ""
        EnhancedRowHeaderRenderer10.PictureZoomEffect = False
        EnhancedRowHeaderRenderer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer10.ZoomFactor = 1.0!
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer10
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_GamsaResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_GamsaResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "검사결과"
        Me.SuperTabItem1.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.spr_BloodResult)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1264, 777)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem4
        '
        'spr_BloodResult
        '
        Me.spr_BloodResult.AccessibleDescription = ""
        Me.spr_BloodResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_BloodResult.FocusRenderer = FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer1
        Me.spr_BloodResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BloodResult.HorizontalScrollBar.Name = ""
        Me.spr_BloodResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer10
        Me.spr_BloodResult.HorizontalScrollBar.TabIndex = 8
        Me.spr_BloodResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_BloodResult.Name = "spr_BloodResult"
        Me.spr_BloodResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BloodResult_Sheet1})
        Me.spr_BloodResult.Size = New System.Drawing.Size(1264, 777)
        Me.spr_BloodResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_BloodResult.TabIndex = 0
        '
        'spr_BloodResult.VerticalScrollBar
        '
        Me.spr_BloodResult.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BloodResult.VerticalScrollBar.Name = ""
        Me.spr_BloodResult.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer11
        Me.spr_BloodResult.VerticalScrollBar.TabIndex = 9
        '
        'spr_BloodResult_Sheet1
        '
        Me.spr_BloodResult_Sheet1.Reset()
        Me.spr_BloodResult_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_BloodResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BloodResult_Sheet1.ColumnCount = 17
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "출고일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "병동"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "유형"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "수진자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외입"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료실"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "코드"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "명칭"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "혈액번호"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "혈액형"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "검사일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "검사자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "출고자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "수령인"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "입고일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "유효기간"
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Label = "출고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(1).Label = "병동"
        Me.spr_BloodResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.spr_BloodResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Label = "유형"
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Label = "수진자"
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Width = 81.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Label = "외입"
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(6).Label = "진료실"
        Me.spr_BloodResult_Sheet1.Columns.Get(6).Width = 76.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(7).Label = "코드"
        Me.spr_BloodResult_Sheet1.Columns.Get(7).Width = 80.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(8).Label = "명칭"
        Me.spr_BloodResult_Sheet1.Columns.Get(8).Width = 254.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Label = "혈액번호"
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Width = 55.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Label = "혈액형"
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Width = 43.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(11).Label = "검사일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(11).Width = 71.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(15).Label = "입고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(15).Width = 73.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(16).Label = "유효기간"
        Me.spr_BloodResult_Sheet1.Columns.Get(16).Width = 75.0!
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_BloodResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "혈액출고"
        Me.SuperTabItem4.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.spr_PanDokResult)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1264, 777)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'spr_PanDokResult
        '
        Me.spr_PanDokResult.AccessibleDescription = ""
        Me.spr_PanDokResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_PanDokResult.FocusRenderer = FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer1
        Me.spr_PanDokResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_PanDokResult.HorizontalScrollBar.Name = ""
        Me.spr_PanDokResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.spr_PanDokResult.HorizontalScrollBar.TabIndex = 8
        Me.spr_PanDokResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_PanDokResult.Name = "spr_PanDokResult"
        Me.spr_PanDokResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_PanDokResult_Sheet1})
        Me.spr_PanDokResult.Size = New System.Drawing.Size(1264, 777)
        Me.spr_PanDokResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_PanDokResult.TabIndex = 0
        '
        'spr_PanDokResult.VerticalScrollBar
        '
        Me.spr_PanDokResult.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_PanDokResult.VerticalScrollBar.Name = ""
        Me.spr_PanDokResult.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer12
        Me.spr_PanDokResult.VerticalScrollBar.TabIndex = 9
        '
        'spr_PanDokResult_Sheet1
        '
        Me.spr_PanDokResult_Sheet1.Reset()
        Me.spr_PanDokResult_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_PanDokResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_PanDokResult_Sheet1.ColumnCount = 13
        Me.spr_PanDokResult_Sheet1.RowCount = 50
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "병동"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "유형"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "수진자"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외입"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료실"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "판독일자"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "코드"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "명칭"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "판독번호"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "판독결과"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "판독의사"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).Label = "병동"
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).Label = "유형"
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).Label = "수진자"
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).Width = 81.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).Label = "외입"
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).Label = "진료실"
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).Width = 76.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).Label = "판독일자"
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).Width = 86.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(8).Label = "코드"
        Me.spr_PanDokResult_Sheet1.Columns.Get(8).Width = 80.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(9).Label = "명칭"
        Me.spr_PanDokResult_Sheet1.Columns.Get(9).Width = 254.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(10).Label = "판독번호"
        Me.spr_PanDokResult_Sheet1.Columns.Get(10).Width = 55.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(11).Label = "판독결과"
        Me.spr_PanDokResult_Sheet1.Columns.Get(11).Width = 374.0!
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_PanDokResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "방사선판독결과"
        Me.SuperTabItem3.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.spr_BangsaResult)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1264, 777)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'spr_BangsaResult
        '
        Me.spr_BangsaResult.AccessibleDescription = "spr_BangsaResult, Sheet1, Row 0, Column 0, "
        Me.spr_BangsaResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_BangsaResult.FocusRenderer = FpSpread1_Fill_다이어그램1_Sheet1_FocusIndicatorRenderer1
        Me.spr_BangsaResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BangsaResult.HorizontalScrollBar.Name = ""
        Me.spr_BangsaResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer13
        Me.spr_BangsaResult.HorizontalScrollBar.TabIndex = 10
        Me.spr_BangsaResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_BangsaResult.Name = "spr_BangsaResult"
        Me.spr_BangsaResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BangsaResult_Sheet1})
        Me.spr_BangsaResult.Size = New System.Drawing.Size(1264, 777)
        Me.spr_BangsaResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_BangsaResult.TabIndex = 0
        '
        'spr_BangsaResult.VerticalScrollBar
        '
        Me.spr_BangsaResult.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BangsaResult.VerticalScrollBar.Name = ""
        Me.spr_BangsaResult.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer14
        Me.spr_BangsaResult.VerticalScrollBar.TabIndex = 11
        '
        'spr_BangsaResult_Sheet1
        '
        Me.spr_BangsaResult_Sheet1.Reset()
        Me.spr_BangsaResult_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_BangsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BangsaResult_Sheet1.ColumnCount = 16
        Me.spr_BangsaResult_Sheet1.RowCount = 50
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "병동"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트번호"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "유형"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "수진자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외입"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료실"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "촬영일자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "C"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "판"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "코드"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "명칭"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "일투"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "총"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "참고"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "USER"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(1).Label = "병동"
        Me.spr_BangsaResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(2).Label = "차트번호"
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).Label = "유형"
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).Width = 31.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).Label = "수진자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).Width = 81.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(5).Label = "외입"
        Me.spr_BangsaResult_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(6).Label = "진료실"
        Me.spr_BangsaResult_Sheet1.Columns.Get(6).Width = 76.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(7).Label = "촬영일자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(7).Width = 86.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).CellType = CheckBoxCellType111
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).Label = "C"
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).CellType = CheckBoxCellType112
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).Label = "판"
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BangsaResult_Sheet1.Columns.Get(10).Label = "코드"
        Me.spr_BangsaResult_Sheet1.Columns.Get(10).Width = 80.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BangsaResult_Sheet1.Columns.Get(11).Label = "명칭"
        Me.spr_BangsaResult_Sheet1.Columns.Get(11).Width = 254.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(12).Label = "일투"
        Me.spr_BangsaResult_Sheet1.Columns.Get(12).Width = 35.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(13).Label = "총"
        Me.spr_BangsaResult_Sheet1.Columns.Get(13).Width = 35.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(14).Label = "참고"
        Me.spr_BangsaResult_Sheet1.Columns.Get(14).Width = 186.0!
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_BangsaResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "방사선결과"
        Me.SuperTabItem2.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'dt_Symd
        '
        '
        '
        '
        Me.dt_Symd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Symd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Symd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Symd.ButtonDropDown.Visible = True
        Me.dt_Symd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_Symd.IsPopupCalendarOpen = False
        Me.dt_Symd.Location = New System.Drawing.Point(93, 5)
        '
        '
        '
        Me.dt_Symd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Symd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Symd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Symd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Symd.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Symd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Symd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Symd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Symd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Symd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Symd.Name = "dt_Symd"
        Me.dt_Symd.Size = New System.Drawing.Size(121, 21)
        Me.dt_Symd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_Symd.TabIndex = 123
        Me.dt_Symd.Value = New Date(2018, 6, 19, 15, 13, 45, 0)
        '
        'EndDate
        '
        '
        '
        '
        Me.EndDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.EndDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.EndDate.ButtonDropDown.Visible = True
        Me.EndDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.EndDate.IsPopupCalendarOpen = False
        Me.EndDate.Location = New System.Drawing.Point(220, 5)
        '
        '
        '
        Me.EndDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.EndDate.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.EndDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDate.MonthCalendar.DisplayMonth = New Date(2018, 6, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.EndDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.EndDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.EndDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.EndDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.EndDate.MonthCalendar.TodayButtonVisible = True
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(121, 21)
        Me.EndDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.EndDate.TabIndex = 124
        Me.EndDate.Value = New Date(2018, 6, 19, 15, 13, 45, 0)
        '
        'frmJiwonResultList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 861)
        Me.Controls.Add(Me.tab_Main)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1280, 900)
        Me.Name = "frmJiwonResultList"
        Me.Text = "frmJiwonResultList"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Main.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.spr_GamsaResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_GamsaResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.spr_BloodResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BloodResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.spr_PanDokResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_PanDokResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.spr_BangsaResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BangsaResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_Symd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
