Partial Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ResourceManager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJiwonResult))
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
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.com_Ymd = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.opt_Col = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_Row = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_His = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txt_Byungsil = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Jumin = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_age = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_SuName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Chart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.dt_STymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.lab_Chart = New DevComponents.DotNetBar.LabelX()
        Me.btn_Pacs = New DevComponents.DotNetBar.ButtonX()
        Me.btn_PanDokSend = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mPrint = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Tab_Main = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_GamsaResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_GamsaResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr_GamsaResult_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.com_LabCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.com_Labs = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel2 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.opt_Day = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_List = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.dt_Geymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.ReportStartDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem_Gaumsa = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnl_PandoxReading = New DevComponents.DotNetBar.PanelEx()
        Me.btn_ReadingSave = New DevComponents.DotNetBar.ButtonX()
        Me.btn_ReadingSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_ReadingSeek = New DevComponents.DotNetBar.ButtonX()
        Me.btn_ReadingCancel = New DevComponents.DotNetBar.ButtonX()
        Me.txt_Reading = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.spr_Reading = New FarPoint.Win.Spread.FpSpread()
        Me.spr_Reading_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr_BangsaResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_BangsaResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem_Bangsa = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_PanDokResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_PanDokResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.com_Part = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.BangsaEndDate = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_BSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem_Pandok = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.spr_BloodResult = New FarPoint.Win.Spread.FpSpread()
        Me.spr_BloodResult_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem_Blood = New DevComponents.DotNetBar.SuperTabItem()
        Me.ContextMenuBar1 = New DevComponents.DotNetBar.ContextMenuBar()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_POPPanDok = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_PanDokInput = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ctmsTest = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi참고사항등록 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        CType(Me.dt_STymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        CType(Me.Tab_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Main.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.spr_GamsaResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_GamsaResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_GamsaResult_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        CType(Me.dt_Geymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel2.SuspendLayout()
        Me.pnl_PandoxReading.SuspendLayout()
        CType(Me.spr_Reading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_Reading_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BangsaResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BangsaResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.spr_PanDokResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_PanDokResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.BangsaEndDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_BSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.spr_BloodResult, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BloodResult_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.com_Ymd)
        Me.PanelEx1.Controls.Add(Me.GroupPanel1)
        Me.PanelEx1.Controls.Add(Me.chk_His)
        Me.PanelEx1.Controls.Add(Me.txt_Byungsil)
        Me.PanelEx1.Controls.Add(Me.txt_Jumin)
        Me.PanelEx1.Controls.Add(Me.txt_age)
        Me.PanelEx1.Controls.Add(Me.txt_SuName)
        Me.PanelEx1.Controls.Add(Me.txt_Chart)
        Me.PanelEx1.Controls.Add(Me.dt_STymd)
        Me.PanelEx1.Controls.Add(Me.LabelX4)
        Me.PanelEx1.Controls.Add(Me.LabelX3)
        Me.PanelEx1.Controls.Add(Me.LabelX5)
        Me.PanelEx1.Controls.Add(Me.lab_Chart)
        Me.PanelEx1.Controls.Add(Me.btn_Pacs)
        Me.PanelEx1.Controls.Add(Me.btn_PanDokSend)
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
        Me.PanelEx1.TabIndex = 12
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
        Me.LabelX2.Location = New System.Drawing.Point(189, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(79, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 128
        Me.LabelX2.Text = "수진자명"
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
        Me.LabelX1.Location = New System.Drawing.Point(376, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(72, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 127
        Me.LabelX1.Text = "성/나이"
        '
        'com_Ymd
        '
        Me.com_Ymd.DisplayMember = "Text"
        Me.com_Ymd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Ymd.FormattingEnabled = True
        Me.com_Ymd.ItemHeight = 15
        Me.com_Ymd.Location = New System.Drawing.Point(84, 29)
        Me.com_Ymd.Name = "com_Ymd"
        Me.com_Ymd.Size = New System.Drawing.Size(121, 21)
        Me.com_Ymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Ymd.TabIndex = 126
        '
        'GroupPanel1
        '
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.opt_Col)
        Me.GroupPanel1.Controls.Add(Me.opt_Row)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(620, 28)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(164, 22)
        '
        '
        '
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderBottomWidth = 1
        Me.GroupPanel1.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderRightWidth = 1
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTopWidth = 1
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 125
        '
        'opt_Col
        '
        '
        '
        '
        Me.opt_Col.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Col.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Col.Location = New System.Drawing.Point(74, 0)
        Me.opt_Col.Name = "opt_Col"
        Me.opt_Col.Size = New System.Drawing.Size(81, 18)
        Me.opt_Col.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Col.TabIndex = 126
        Me.opt_Col.Text = "세로방향"
        '
        'opt_Row
        '
        Me.opt_Row.AutoSize = True
        '
        '
        '
        Me.opt_Row.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Row.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Row.Checked = True
        Me.opt_Row.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt_Row.CheckValue = "Y"
        Me.opt_Row.Location = New System.Drawing.Point(0, 0)
        Me.opt_Row.Name = "opt_Row"
        Me.opt_Row.Size = New System.Drawing.Size(76, 18)
        Me.opt_Row.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Row.TabIndex = 126
        Me.opt_Row.Text = "가로방향"
        '
        'chk_His
        '
        Me.chk_His.AutoSize = True
        '
        '
        '
        Me.chk_His.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_His.Location = New System.Drawing.Point(214, 28)
        Me.chk_His.Name = "chk_His"
        Me.chk_His.Size = New System.Drawing.Size(64, 18)
        Me.chk_His.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_His.TabIndex = 124
        Me.chk_His.Text = "과거력"
        '
        'txt_Byungsil
        '
        '
        '
        '
        Me.txt_Byungsil.Border.Class = "TextBoxBorder"
        Me.txt_Byungsil.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Byungsil.Location = New System.Drawing.Point(621, 4)
        Me.txt_Byungsil.Name = "txt_Byungsil"
        Me.txt_Byungsil.PreventEnterBeep = True
        Me.txt_Byungsil.Size = New System.Drawing.Size(93, 21)
        Me.txt_Byungsil.TabIndex = 123
        Me.txt_Byungsil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Jumin
        '
        '
        '
        '
        Me.txt_Jumin.Border.Class = "TextBoxBorder"
        Me.txt_Jumin.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Jumin.Location = New System.Drawing.Point(623, 5)
        Me.txt_Jumin.Name = "txt_Jumin"
        Me.txt_Jumin.PreventEnterBeep = True
        Me.txt_Jumin.Size = New System.Drawing.Size(112, 21)
        Me.txt_Jumin.TabIndex = 123
        Me.txt_Jumin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_Jumin.Visible = False
        '
        'txt_age
        '
        '
        '
        '
        Me.txt_age.Border.Class = "TextBoxBorder"
        Me.txt_age.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_age.Location = New System.Drawing.Point(450, 5)
        Me.txt_age.Name = "txt_age"
        Me.txt_age.PreventEnterBeep = True
        Me.txt_age.Size = New System.Drawing.Size(43, 21)
        Me.txt_age.TabIndex = 123
        Me.txt_age.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_SuName
        '
        '
        '
        '
        Me.txt_SuName.Border.Class = "TextBoxBorder"
        Me.txt_SuName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_SuName.Location = New System.Drawing.Point(270, 5)
        Me.txt_SuName.Name = "txt_SuName"
        Me.txt_SuName.PreventEnterBeep = True
        Me.txt_SuName.Size = New System.Drawing.Size(76, 21)
        Me.txt_SuName.TabIndex = 123
        Me.txt_SuName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Chart
        '
        '
        '
        '
        Me.txt_Chart.Border.Class = "TextBoxBorder"
        Me.txt_Chart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Chart.Location = New System.Drawing.Point(85, 5)
        Me.txt_Chart.Name = "txt_Chart"
        Me.txt_Chart.PreventEnterBeep = True
        Me.txt_Chart.Size = New System.Drawing.Size(68, 21)
        Me.txt_Chart.TabIndex = 123
        Me.txt_Chart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dt_STymd
        '
        '
        '
        '
        Me.dt_STymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_STymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_STymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_STymd.ButtonDropDown.Visible = True
        Me.dt_STymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_STymd.IsPopupCalendarOpen = False
        Me.dt_STymd.Location = New System.Drawing.Point(450, 29)
        '
        '
        '
        Me.dt_STymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_STymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_STymd.MonthCalendar.ClearButtonVisible = True
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_STymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_STymd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.dt_STymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_STymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_STymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_STymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_STymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_STymd.Name = "dt_STymd"
        Me.dt_STymd.Size = New System.Drawing.Size(123, 21)
        Me.dt_STymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_STymd.TabIndex = 120
        Me.dt_STymd.Value = New Date(2018, 1, 3, 15, 42, 39, 0)
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX4.Location = New System.Drawing.Point(564, 6)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(54, 18)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 119
        Me.LabelX4.Text = "병동"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX3.Location = New System.Drawing.Point(5, 6)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(79, 18)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 119
        Me.LabelX3.Text = "차트번호"
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX5.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX5.Location = New System.Drawing.Point(376, 29)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(79, 18)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 119
        Me.LabelX5.Text = "기준일자"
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
        Me.lab_Chart.Location = New System.Drawing.Point(4, 28)
        Me.lab_Chart.Name = "lab_Chart"
        Me.lab_Chart.Size = New System.Drawing.Size(79, 18)
        Me.lab_Chart.Symbol = ChrW(&HF0DA)
        Me.lab_Chart.SymbolSize = 10.0!
        Me.lab_Chart.TabIndex = 119
        Me.lab_Chart.Text = "조회일자"
        '
        'btn_Pacs
        '
        Me.btn_Pacs.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_Pacs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Pacs.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_Pacs.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_Pacs.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_Pacs.Location = New System.Drawing.Point(880, 5)
        Me.btn_Pacs.Name = "btn_Pacs"
        Me.btn_Pacs.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_Pacs.Size = New System.Drawing.Size(75, 45)
        Me.btn_Pacs.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_Pacs.Symbol = ChrW(&HF03D)
        Me.btn_Pacs.SymbolSize = 15.0!
        Me.btn_Pacs.TabIndex = 84
        Me.btn_Pacs.Text = "PACS"
        Me.btn_Pacs.Visible = False
        '
        'btn_PanDokSend
        '
        Me.btn_PanDokSend.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_PanDokSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_PanDokSend.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_PanDokSend.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_PanDokSend.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_PanDokSend.Location = New System.Drawing.Point(803, 5)
        Me.btn_PanDokSend.Name = "btn_PanDokSend"
        Me.btn_PanDokSend.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_PanDokSend.Size = New System.Drawing.Size(75, 45)
        Me.btn_PanDokSend.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_PanDokSend.Symbol = ChrW(&HF045)
        Me.btn_PanDokSend.SymbolSize = 15.0!
        Me.btn_PanDokSend.TabIndex = 84
        Me.btn_PanDokSend.Text = "판독전송"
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
        Me.btn_mSearch.TabIndex = 84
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
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.Tab_Main)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(0, 56)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1264, 585)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 13
        Me.PanelEx2.Text = "PanelEx2"
        '
        'Tab_Main
        '
        '
        '
        '
        Me.Tab_Main.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.Tab_Main.ControlBox.MenuBox.Name = ""
        Me.Tab_Main.ControlBox.Name = ""
        Me.Tab_Main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tab_Main.ControlBox.MenuBox, Me.Tab_Main.ControlBox.CloseBox})
        Me.Tab_Main.ControlBox.Visible = False
        Me.Tab_Main.Controls.Add(Me.SuperTabControlPanel1)
        Me.Tab_Main.Controls.Add(Me.SuperTabControlPanel2)
        Me.Tab_Main.Controls.Add(Me.SuperTabControlPanel3)
        Me.Tab_Main.Controls.Add(Me.SuperTabControlPanel4)
        Me.Tab_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab_Main.Location = New System.Drawing.Point(0, 0)
        Me.Tab_Main.Name = "Tab_Main"
        Me.Tab_Main.ReorderTabsEnabled = True
        Me.Tab_Main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Tab_Main.SelectedTabIndex = 0
        Me.Tab_Main.Size = New System.Drawing.Size(1264, 585)
        Me.Tab_Main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Tab_Main.TabIndex = 0
        Me.Tab_Main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TabItem_Gaumsa, Me.TabItem_Bangsa, Me.TabItem_Pandok, Me.TabItem_Blood})
        Me.Tab_Main.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.spr_GamsaResult)
        Me.SuperTabControlPanel1.Controls.Add(Me.PanelEx3)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(1264, 557)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.TabItem_Gaumsa
        '
        'spr_GamsaResult
        '
        Me.spr_GamsaResult.AccessibleDescription = "spr_GamsaResult, Sheet2, Row 0, Column 0, "
        Me.spr_GamsaResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_GamsaResult.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_GamsaResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_GamsaResult.HorizontalScrollBar.Name = ""
        Me.spr_GamsaResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_GamsaResult.Location = New System.Drawing.Point(0, 33)
        Me.spr_GamsaResult.Name = "spr_GamsaResult"
        Me.spr_GamsaResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_GamsaResult_Sheet1, Me.spr_GamsaResult_Sheet2})
        Me.spr_GamsaResult.Size = New System.Drawing.Size(1264, 524)
        Me.spr_GamsaResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_GamsaResult.TabIndex = 4
        Me.spr_GamsaResult.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.spr_GamsaResult.SetViewportLeftColumn(1, 0, 3)
        Me.spr_GamsaResult.SetActiveViewport(1, 0, -1)
        '
        'spr_GamsaResult_Sheet1
        '
        Me.spr_GamsaResult_Sheet1.Reset()
        Me.spr_GamsaResult_Sheet1.SheetName = "Sheet1"
        Me.spr_GamsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_GamsaResult_Sheet1.ColumnCount = 23
        Me.spr_GamsaResult_Sheet1.RowCount = 50
        Me.spr_GamsaResult_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.spr_GamsaResult_Sheet1.Cells.Get(0, 0).Value = " "
        '
        'spr_GamsaResult_Sheet1.ColumnFooter.Columns.Default
        '
        Me.spr_GamsaResult_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.ColumnFooter.Rows.Default
        '
        Me.spr_GamsaResult_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "외입"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "코드"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "명칭"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "C"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "검사명"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "결과치"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "단위"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "정상범위"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "검사일자"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "검체"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "검사코드"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "진"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "구"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "위탁"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "USER"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "검사담당"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "AccessionNum"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "equipNo"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "gdAuto"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "laAuto"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "laChk"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "ysCode"
        '
        'spr_GamsaResult_Sheet1.ColumnHeader.Columns.Default
        '
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.ColumnHeader.Rows.Default
        '
        Me.spr_GamsaResult_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(0).Width = 83.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Label = "외입"
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(1).Width = 31.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Label = "코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(2).Width = 71.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Label = "명칭"
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(3).Width = 167.0!
        CheckBoxCellType1.Picture.False = CType(ResourceManager1.GetObject("resource.False"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalseDisabled = CType(ResourceManager1.GetObject("resource.FalseDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.FalsePressed = CType(ResourceManager1.GetObject("resource.FalsePressed"), System.Drawing.Image)
        CheckBoxCellType1.Picture.True = CType(ResourceManager1.GetObject("resource.True"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TrueDisabled = CType(ResourceManager1.GetObject("resource.TrueDisabled"), System.Drawing.Image)
        CheckBoxCellType1.Picture.TruePressed = CType(ResourceManager1.GetObject("resource.TruePressed"), System.Drawing.Image)
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).CellType = CheckBoxCellType1
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Label = "C"
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(4).Width = 20.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Label = "검사명"
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(5).Width = 121.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(240, Byte), Integer))
        TextCellType6.Multiline = True
        TextCellType6.ReadOnly = True
        TextCellType6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType6.WordWrap = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Label = "결과치"
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Locked = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(6).Width = 238.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).Label = "단위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Label = "정상범위"
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(8).Width = 121.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Label = "검사일자"
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(9).Width = 90.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Label = "검체"
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(10).Width = 121.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Label = "검사코드"
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(11).Width = 83.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).CellType = TextCellType12
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Label = "진"
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(12).Width = 23.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).CellType = TextCellType13
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Label = "구"
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(13).Width = 23.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).CellType = TextCellType14
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Label = "위탁"
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(14).Width = 42.0!
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).CellType = TextCellType15
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).Label = "USER"
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).CellType = TextCellType16
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).Label = "검사담당"
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).Locked = True
        Me.spr_GamsaResult_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet1.Columns.Get(17).Label = "AccessionNum"
        Me.spr_GamsaResult_Sheet1.Columns.Get(17).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(18).Label = "equipNo"
        Me.spr_GamsaResult_Sheet1.Columns.Get(18).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(19).Label = "gdAuto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(19).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(20).Label = "laAuto"
        Me.spr_GamsaResult_Sheet1.Columns.Get(20).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(21).Label = "laChk"
        Me.spr_GamsaResult_Sheet1.Columns.Get(21).Visible = False
        Me.spr_GamsaResult_Sheet1.Columns.Get(22).Label = "ysCode"
        Me.spr_GamsaResult_Sheet1.Columns.Get(22).Visible = False
        '
        'spr_GamsaResult_Sheet1.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_GamsaResult_Sheet1.FilterBar.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.FilterBarHeaderStyle
        '
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_GamsaResult_Sheet1.RowHeader.Columns.Default
        '
        Me.spr_GamsaResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_GamsaResult_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.RowHeader.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.RowHeader.Rows.Default
        '
        Me.spr_GamsaResult_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet1.SheetCornerStyle
        '
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr_GamsaResult_Sheet2
        '
        Me.spr_GamsaResult_Sheet2.Reset()
        Me.spr_GamsaResult_Sheet2.SheetName = "Sheet2"
        Me.spr_GamsaResult_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_GamsaResult_Sheet2.ColumnCount = 4
        Me.spr_GamsaResult_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        '
        'spr_GamsaResult_Sheet2.ColumnFooter.Columns.Default
        '
        Me.spr_GamsaResult_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.ColumnFooter.Rows.Default
        '
        Me.spr_GamsaResult_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle
        '
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "검사종류"
        Me.spr_GamsaResult_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "검사명"
        Me.spr_GamsaResult_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "참조치"
        '
        'spr_GamsaResult_Sheet2.ColumnHeader.Columns.Default
        '
        Me.spr_GamsaResult_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.ColumnHeader.Rows.Default
        '
        Me.spr_GamsaResult_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet2.Columns.Get(0).CellType = TextCellType17
        Me.spr_GamsaResult_Sheet2.Columns.Get(0).Label = "검사종류"
        Me.spr_GamsaResult_Sheet2.Columns.Get(0).Width = 76.0!
        Me.spr_GamsaResult_Sheet2.Columns.Get(1).CellType = TextCellType18
        Me.spr_GamsaResult_Sheet2.Columns.Get(1).Label = "검사명"
        Me.spr_GamsaResult_Sheet2.Columns.Get(1).Width = 195.0!
        Me.spr_GamsaResult_Sheet2.Columns.Get(2).CellType = TextCellType19
        Me.spr_GamsaResult_Sheet2.Columns.Get(2).Label = "참조치"
        Me.spr_GamsaResult_Sheet2.Columns.Get(2).Width = 160.0!
        Me.spr_GamsaResult_Sheet2.Columns.Get(3).Visible = False
        '
        'spr_GamsaResult_Sheet2.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_GamsaResult_Sheet2.FilterBar.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.FilterBarHeaderStyle
        '
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = ""
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer1
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_GamsaResult_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet2.FrozenColumnCount = 3
        Me.spr_GamsaResult_Sheet2.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_GamsaResult_Sheet2.RowHeader.Columns.Default
        '
        Me.spr_GamsaResult_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.spr_GamsaResult_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.RowHeader.DefaultStyle
        '
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.RowHeader.Rows.Default
        '
        Me.spr_GamsaResult_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_GamsaResult_Sheet2.SheetCornerStyle
        '
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.Locked = False
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_GamsaResult_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_GamsaResult_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.com_LabCode)
        Me.PanelEx3.Controls.Add(Me.com_Labs)
        Me.PanelEx3.Controls.Add(Me.LabelX7)
        Me.PanelEx3.Controls.Add(Me.GroupPanel2)
        Me.PanelEx3.Controls.Add(Me.dt_Geymd)
        Me.PanelEx3.Controls.Add(Me.ReportStartDate)
        Me.PanelEx3.Controls.Add(Me.LabelX9)
        Me.PanelEx3.Controls.Add(Me.LabelX6)
        Me.PanelEx3.Controls.Add(Me.LabelX8)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1264, 33)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 0
        '
        'com_LabCode
        '
        Me.com_LabCode.DisplayMember = "Myung"
        Me.com_LabCode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_LabCode.DropDownColumns = "Code,Myung"
        Me.com_LabCode.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "명칭"
        Me.com_LabCode.FormattingEnabled = True
        Me.com_LabCode.ItemHeight = 15
        Me.com_LabCode.Location = New System.Drawing.Point(865, 5)
        Me.com_LabCode.Name = "com_LabCode"
        Me.com_LabCode.Size = New System.Drawing.Size(152, 21)
        Me.com_LabCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_LabCode.TabIndex = 127
        Me.com_LabCode.ValueMember = "Code"
        '
        'com_Labs
        '
        Me.com_Labs.DisplayMember = "Myung"
        Me.com_Labs.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Labs.DropDownColumns = "Code,Myung"
        Me.com_Labs.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "명칭"
        Me.com_Labs.FormattingEnabled = True
        Me.com_Labs.ItemHeight = 15
        Me.com_Labs.Location = New System.Drawing.Point(612, 5)
        Me.com_Labs.Name = "com_Labs"
        Me.com_Labs.PopupCloseButtonVisible = False
        Me.com_Labs.Size = New System.Drawing.Size(152, 21)
        Me.com_Labs.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Labs.TabIndex = 127
        Me.com_Labs.ValueMember = "Code"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(386, 10)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(14, 16)
        Me.LabelX7.TabIndex = 126
        Me.LabelX7.Text = "-"
        '
        'GroupPanel2
        '
        Me.GroupPanel2.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel2.Controls.Add(Me.opt_Day)
        Me.GroupPanel2.Controls.Add(Me.opt_List)
        Me.GroupPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel2.Location = New System.Drawing.Point(16, 6)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(149, 22)
        '
        '
        '
        Me.GroupPanel2.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel2.Style.BackColorGradientAngle = 90
        Me.GroupPanel2.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderBottomWidth = 1
        Me.GroupPanel2.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.GroupPanel2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderLeftWidth = 1
        Me.GroupPanel2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderRightWidth = 1
        Me.GroupPanel2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel2.Style.BorderTopWidth = 1
        Me.GroupPanel2.Style.CornerDiameter = 4
        Me.GroupPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel2.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.GroupPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.GroupPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel2.TabIndex = 125
        '
        'opt_Day
        '
        '
        '
        '
        Me.opt_Day.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_Day.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_Day.Location = New System.Drawing.Point(74, -1)
        Me.opt_Day.Name = "opt_Day"
        Me.opt_Day.Size = New System.Drawing.Size(72, 18)
        Me.opt_Day.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_Day.TabIndex = 126
        Me.opt_Day.Text = "일자별"
        '
        'opt_List
        '
        Me.opt_List.AutoSize = True
        '
        '
        '
        Me.opt_List.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_List.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_List.Checked = True
        Me.opt_List.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt_List.CheckValue = "Y"
        Me.opt_List.Location = New System.Drawing.Point(2, 0)
        Me.opt_List.Name = "opt_List"
        Me.opt_List.Size = New System.Drawing.Size(64, 18)
        Me.opt_List.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_List.TabIndex = 126
        Me.opt_List.Text = "리스트"
        '
        'dt_Geymd
        '
        '
        '
        '
        Me.dt_Geymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Geymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Geymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Geymd.ButtonDropDown.Visible = True
        Me.dt_Geymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_Geymd.IsPopupCalendarOpen = False
        Me.dt_Geymd.Location = New System.Drawing.Point(400, 6)
        '
        '
        '
        Me.dt_Geymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Geymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Geymd.MonthCalendar.ClearButtonVisible = True
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Geymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Geymd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.dt_Geymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Geymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Geymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Geymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Geymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Geymd.Name = "dt_Geymd"
        Me.dt_Geymd.Size = New System.Drawing.Size(123, 21)
        Me.dt_Geymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_Geymd.TabIndex = 120
        Me.dt_Geymd.Value = New Date(2018, 1, 3, 15, 42, 39, 0)
        '
        'ReportStartDate
        '
        '
        '
        '
        Me.ReportStartDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ReportStartDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.ReportStartDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.ReportStartDate.ButtonDropDown.Visible = True
        Me.ReportStartDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.ReportStartDate.IsPopupCalendarOpen = False
        Me.ReportStartDate.Location = New System.Drawing.Point(262, 6)
        '
        '
        '
        Me.ReportStartDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReportStartDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.ReportStartDate.MonthCalendar.ClearButtonVisible = True
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.ReportStartDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReportStartDate.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.ReportStartDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ReportStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.ReportStartDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ReportStartDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReportStartDate.MonthCalendar.TodayButtonVisible = True
        Me.ReportStartDate.Name = "dt_Gsymd"
        Me.ReportStartDate.Size = New System.Drawing.Size(123, 21)
        Me.ReportStartDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ReportStartDate.TabIndex = 120
        Me.ReportStartDate.Value = New Date(2018, 1, 3, 15, 42, 39, 0)
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX9.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX9.Location = New System.Drawing.Point(782, 8)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(79, 18)
        Me.LabelX9.Symbol = ChrW(&HF0DA)
        Me.LabelX9.SymbolSize = 10.0!
        Me.LabelX9.TabIndex = 119
        Me.LabelX9.Text = "검사종류"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX6.Location = New System.Drawing.Point(181, 9)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(79, 18)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 119
        Me.LabelX6.Text = "검색일자"
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX8.Location = New System.Drawing.Point(529, 8)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(79, 18)
        Me.LabelX8.Symbol = ChrW(&HF0DA)
        Me.LabelX8.SymbolSize = 10.0!
        Me.LabelX8.TabIndex = 119
        Me.LabelX8.Text = "검사종류"
        '
        'TabItem_Gaumsa
        '
        Me.TabItem_Gaumsa.AttachedControl = Me.SuperTabControlPanel1
        Me.TabItem_Gaumsa.GlobalItem = False
        Me.TabItem_Gaumsa.Name = "TabItem_Gaumsa"
        Me.TabItem_Gaumsa.Text = "검사결과"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.pnl_PandoxReading)
        Me.SuperTabControlPanel2.Controls.Add(Me.spr_BangsaResult)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(1264, 557)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.TabItem_Bangsa
        '
        'pnl_PandoxReading
        '
        Me.pnl_PandoxReading.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_PandoxReading.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnl_PandoxReading.Controls.Add(Me.btn_ReadingSave)
        Me.pnl_PandoxReading.Controls.Add(Me.btn_ReadingSearch)
        Me.pnl_PandoxReading.Controls.Add(Me.btn_ReadingSeek)
        Me.pnl_PandoxReading.Controls.Add(Me.btn_ReadingCancel)
        Me.pnl_PandoxReading.Controls.Add(Me.txt_Reading)
        Me.pnl_PandoxReading.Controls.Add(Me.spr_Reading)
        Me.pnl_PandoxReading.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_PandoxReading.Location = New System.Drawing.Point(346, 22)
        Me.pnl_PandoxReading.Name = "pnl_PandoxReading"
        Me.pnl_PandoxReading.Size = New System.Drawing.Size(512, 399)
        Me.pnl_PandoxReading.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_PandoxReading.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_PandoxReading.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_PandoxReading.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_PandoxReading.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_PandoxReading.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_PandoxReading.Style.GradientAngle = 90
        Me.pnl_PandoxReading.TabIndex = 24
        Me.pnl_PandoxReading.Text = "PanelEx5"
        Me.pnl_PandoxReading.Visible = False
        '
        'btn_ReadingSave
        '
        Me.btn_ReadingSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ReadingSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ReadingSave.Location = New System.Drawing.Point(430, 248)
        Me.btn_ReadingSave.Name = "btn_ReadingSave"
        Me.btn_ReadingSave.Size = New System.Drawing.Size(75, 23)
        Me.btn_ReadingSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_ReadingSave.TabIndex = 2
        Me.btn_ReadingSave.Text = "등록"
        '
        'btn_ReadingSearch
        '
        Me.btn_ReadingSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ReadingSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ReadingSearch.Location = New System.Drawing.Point(430, 161)
        Me.btn_ReadingSearch.Name = "btn_ReadingSearch"
        Me.btn_ReadingSearch.Size = New System.Drawing.Size(75, 23)
        Me.btn_ReadingSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_ReadingSearch.TabIndex = 2
        Me.btn_ReadingSearch.Text = "확인"
        '
        'btn_ReadingSeek
        '
        Me.btn_ReadingSeek.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ReadingSeek.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ReadingSeek.Location = New System.Drawing.Point(430, 219)
        Me.btn_ReadingSeek.Name = "btn_ReadingSeek"
        Me.btn_ReadingSeek.Size = New System.Drawing.Size(75, 23)
        Me.btn_ReadingSeek.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_ReadingSeek.TabIndex = 2
        Me.btn_ReadingSeek.Text = "소견"
        '
        'btn_ReadingCancel
        '
        Me.btn_ReadingCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_ReadingCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_ReadingCancel.Location = New System.Drawing.Point(430, 190)
        Me.btn_ReadingCancel.Name = "btn_ReadingCancel"
        Me.btn_ReadingCancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_ReadingCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btn_ReadingCancel.TabIndex = 2
        Me.btn_ReadingCancel.Text = "취소"
        '
        'txt_Reading
        '
        '
        '
        '
        Me.txt_Reading.Border.Class = "TextBoxBorder"
        Me.txt_Reading.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Reading.Location = New System.Drawing.Point(7, 164)
        Me.txt_Reading.Multiline = True
        Me.txt_Reading.Name = "txt_Reading"
        Me.txt_Reading.PreventEnterBeep = True
        Me.txt_Reading.Size = New System.Drawing.Size(417, 229)
        Me.txt_Reading.TabIndex = 1
        '
        'spr_Reading
        '
        Me.spr_Reading.AccessibleDescription = ""
        Me.spr_Reading.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_Reading.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_Reading.HorizontalScrollBar.Name = ""
        Me.spr_Reading.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_Reading.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.spr_Reading.Location = New System.Drawing.Point(6, 8)
        Me.spr_Reading.Name = "spr_Reading"
        Me.spr_Reading.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Reading_Sheet1})
        Me.spr_Reading.Size = New System.Drawing.Size(499, 147)
        Me.spr_Reading.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_Reading.TabIndex = 0
        '
        'spr_Reading_Sheet1
        '
        Me.spr_Reading_Sheet1.Reset()
        Me.spr_Reading_Sheet1.SheetName = "Sheet1"
        Me.spr_Reading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Reading_Sheet1.ColumnCount = 17
        Me.spr_Reading_Sheet1.RowCount = 5
        Me.spr_Reading_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        '
        'spr_Reading_Sheet1.ColumnFooter.Columns.Default
        '
        Me.spr_Reading_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.ColumnFooter.Rows.Default
        '
        Me.spr_Reading_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Reading"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "연번호"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "bre"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "사"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "외"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "유"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "진"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "일"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "구"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "세"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "gd"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "ch"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "jr"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "jy"
        Me.spr_Reading_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "dup"
        '
        'spr_Reading_Sheet1.ColumnHeader.Columns.Default
        '
        Me.spr_Reading_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.ColumnHeader.Rows.Default
        '
        Me.spr_Reading_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_Reading_Sheet1.Columns.Get(0).Label = "코드"
        Me.spr_Reading_Sheet1.Columns.Get(0).Width = 80.0!
        Me.spr_Reading_Sheet1.Columns.Get(1).Label = "명칭"
        Me.spr_Reading_Sheet1.Columns.Get(1).Width = 144.0!
        Me.spr_Reading_Sheet1.Columns.Get(2).Label = "Reading"
        Me.spr_Reading_Sheet1.Columns.Get(2).Width = 253.0!
        Me.spr_Reading_Sheet1.Columns.Get(3).Label = "연번호"
        Me.spr_Reading_Sheet1.Columns.Get(3).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(3).Width = 69.0!
        Me.spr_Reading_Sheet1.Columns.Get(4).Label = "bre"
        Me.spr_Reading_Sheet1.Columns.Get(4).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(4).Width = 25.0!
        Me.spr_Reading_Sheet1.Columns.Get(5).Label = "사"
        Me.spr_Reading_Sheet1.Columns.Get(5).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(5).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(6).Label = "외"
        Me.spr_Reading_Sheet1.Columns.Get(6).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(6).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(7).Label = "유"
        Me.spr_Reading_Sheet1.Columns.Get(7).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(7).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(8).Label = "진"
        Me.spr_Reading_Sheet1.Columns.Get(8).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(8).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(9).Label = "일"
        Me.spr_Reading_Sheet1.Columns.Get(9).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(9).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(10).Label = "구"
        Me.spr_Reading_Sheet1.Columns.Get(10).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(10).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(11).Label = "세"
        Me.spr_Reading_Sheet1.Columns.Get(11).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(11).Width = 19.0!
        Me.spr_Reading_Sheet1.Columns.Get(12).Label = "gd"
        Me.spr_Reading_Sheet1.Columns.Get(12).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(12).Width = 21.0!
        Me.spr_Reading_Sheet1.Columns.Get(13).Label = "ch"
        Me.spr_Reading_Sheet1.Columns.Get(13).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(13).Width = 21.0!
        Me.spr_Reading_Sheet1.Columns.Get(14).Label = "jr"
        Me.spr_Reading_Sheet1.Columns.Get(14).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(14).Width = 14.0!
        Me.spr_Reading_Sheet1.Columns.Get(15).Label = "jy"
        Me.spr_Reading_Sheet1.Columns.Get(15).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(15).Width = 17.0!
        Me.spr_Reading_Sheet1.Columns.Get(16).Label = "dup"
        Me.spr_Reading_Sheet1.Columns.Get(16).Visible = False
        Me.spr_Reading_Sheet1.Columns.Get(16).Width = 28.0!
        '
        'spr_Reading_Sheet1.DefaultStyle
        '
        Me.spr_Reading_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.DefaultStyle.Locked = False
        Me.spr_Reading_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_Reading_Sheet1.FilterBar.DefaultStyle
        '
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.FilterBarHeaderStyle
        '
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_Reading_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_Reading_Sheet1.RowHeader.Columns.Default
        '
        Me.spr_Reading_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Reading_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.RowHeader.DefaultStyle
        '
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_Reading_Sheet1.RowHeader.Rows.Default
        '
        Me.spr_Reading_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_Reading_Sheet1.RowHeader.Visible = False
        '
        'spr_Reading_Sheet1.SheetCornerStyle
        '
        Me.spr_Reading_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_Reading_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Reading_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_Reading_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_Reading_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Reading_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_Reading_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr_BangsaResult
        '
        Me.spr_BangsaResult.AccessibleDescription = "spr_BangsaResult, Sheet1, Row 0, Column 0, "
        Me.spr_BangsaResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_BangsaResult.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_BangsaResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BangsaResult.HorizontalScrollBar.Name = ""
        Me.spr_BangsaResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.spr_BangsaResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_BangsaResult.Name = "spr_BangsaResult"
        Me.spr_BangsaResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BangsaResult_Sheet1})
        Me.spr_BangsaResult.Size = New System.Drawing.Size(1264, 557)
        Me.spr_BangsaResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_BangsaResult.TabIndex = 1
        '
        'spr_BangsaResult_Sheet1
        '
        Me.spr_BangsaResult_Sheet1.Reset()
        Me.spr_BangsaResult_Sheet1.SheetName = "Sheet1"
        Me.spr_BangsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BangsaResult_Sheet1.ColumnCount = 24
        Me.spr_BangsaResult_Sheet1.RowCount = 50
        Me.spr_BangsaResult_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        '
        'spr_BangsaResult_Sheet1.ColumnFooter.Columns.Default
        '
        Me.spr_BangsaResult_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.ColumnFooter.Rows.Default
        '
        Me.spr_BangsaResult_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "외입"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "촬영일자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "C"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "판"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "코드"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "명칭"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "일투"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "총"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "참고"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "PACS"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "USER"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "사"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "외"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "유"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "진"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "일자"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "구"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "세"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "gdAuto"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "chAuto"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "jrAuto"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "jyAuto"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "Dup"
        '
        'spr_BangsaResult_Sheet1.ColumnHeader.Columns.Default
        '
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.ColumnHeader.Rows.Default
        '
        Me.spr_BangsaResult_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BangsaResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(1).Label = "외입"
        Me.spr_BangsaResult_Sheet1.Columns.Get(1).Width = 31.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(2).Label = "촬영일자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(2).Width = 86.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).CellType = CheckBoxCellType2
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).Label = "C"
        Me.spr_BangsaResult_Sheet1.Columns.Get(3).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).CellType = CheckBoxCellType3
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).Label = "판"
        Me.spr_BangsaResult_Sheet1.Columns.Get(4).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(5).Label = "코드"
        Me.spr_BangsaResult_Sheet1.Columns.Get(5).Width = 80.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(6).Label = "명칭"
        Me.spr_BangsaResult_Sheet1.Columns.Get(6).Width = 306.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(7).Label = "일투"
        Me.spr_BangsaResult_Sheet1.Columns.Get(7).Width = 35.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).Label = "총"
        Me.spr_BangsaResult_Sheet1.Columns.Get(8).Width = 35.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).Label = "참고"
        Me.spr_BangsaResult_Sheet1.Columns.Get(9).Width = 186.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(12).Label = "사"
        Me.spr_BangsaResult_Sheet1.Columns.Get(12).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(12).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(13).Label = "외"
        Me.spr_BangsaResult_Sheet1.Columns.Get(13).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(13).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(14).Label = "유"
        Me.spr_BangsaResult_Sheet1.Columns.Get(14).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(14).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(15).Label = "진"
        Me.spr_BangsaResult_Sheet1.Columns.Get(15).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(15).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(16).Label = "일자"
        Me.spr_BangsaResult_Sheet1.Columns.Get(16).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(16).Width = 31.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(17).Label = "구"
        Me.spr_BangsaResult_Sheet1.Columns.Get(17).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(17).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(18).Label = "세"
        Me.spr_BangsaResult_Sheet1.Columns.Get(18).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(18).Width = 19.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(19).Label = "gdAuto"
        Me.spr_BangsaResult_Sheet1.Columns.Get(19).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(19).Width = 46.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(20).Label = "chAuto"
        Me.spr_BangsaResult_Sheet1.Columns.Get(20).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(20).Width = 46.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(21).Label = "jrAuto"
        Me.spr_BangsaResult_Sheet1.Columns.Get(21).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(21).Width = 39.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(22).Label = "jyAuto"
        Me.spr_BangsaResult_Sheet1.Columns.Get(22).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(22).Width = 42.0!
        Me.spr_BangsaResult_Sheet1.Columns.Get(23).Label = "Dup"
        Me.spr_BangsaResult_Sheet1.Columns.Get(23).Visible = False
        Me.spr_BangsaResult_Sheet1.Columns.Get(23).Width = 29.0!
        '
        'spr_BangsaResult_Sheet1.DefaultStyle
        '
        Me.spr_BangsaResult_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.DefaultStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_BangsaResult_Sheet1.FilterBar.DefaultStyle
        '
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.FilterBarHeaderStyle
        '
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BangsaResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_BangsaResult_Sheet1.RowHeader.Columns.Default
        '
        Me.spr_BangsaResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BangsaResult_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.RowHeader.DefaultStyle
        '
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.RowHeader.Rows.Default
        '
        Me.spr_BangsaResult_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BangsaResult_Sheet1.SheetCornerStyle
        '
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BangsaResult_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BangsaResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem_Bangsa
        '
        Me.TabItem_Bangsa.AttachedControl = Me.SuperTabControlPanel2
        Me.TabItem_Bangsa.GlobalItem = False
        Me.TabItem_Bangsa.Name = "TabItem_Bangsa"
        Me.TabItem_Bangsa.Text = "방사선결과"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.spr_PanDokResult)
        Me.SuperTabControlPanel3.Controls.Add(Me.PanelEx4)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(1264, 557)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.TabItem_Pandok
        '
        'spr_PanDokResult
        '
        Me.spr_PanDokResult.AccessibleDescription = "spr_PanDokResult, Sheet1, Row 0, Column 0, "
        Me.spr_PanDokResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_PanDokResult.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_PanDokResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_PanDokResult.HorizontalScrollBar.Name = ""
        Me.spr_PanDokResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer4
        Me.spr_PanDokResult.Location = New System.Drawing.Point(0, 33)
        Me.spr_PanDokResult.Name = "spr_PanDokResult"
        Me.spr_PanDokResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_PanDokResult_Sheet1})
        Me.spr_PanDokResult.Size = New System.Drawing.Size(1264, 524)
        Me.spr_PanDokResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_PanDokResult.TabIndex = 5
        '
        'spr_PanDokResult_Sheet1
        '
        Me.spr_PanDokResult_Sheet1.Reset()
        Me.spr_PanDokResult_Sheet1.SheetName = "Sheet1"
        Me.spr_PanDokResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_PanDokResult_Sheet1.ColumnCount = 8
        Me.spr_PanDokResult_Sheet1.RowCount = 50
        Me.spr_PanDokResult_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        '
        'spr_PanDokResult_Sheet1.ColumnFooter.Columns.Default
        '
        Me.spr_PanDokResult_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.ColumnFooter.Rows.Default
        '
        Me.spr_PanDokResult_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "외입"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "판독일자"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "코드"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "명칭"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "판독번호"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "판독결과"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "판독의사"
        '
        'spr_PanDokResult_Sheet1.ColumnHeader.Columns.Default
        '
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.ColumnHeader.Rows.Default
        '
        Me.spr_PanDokResult_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).Label = "처방일자"
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).Label = "외입"
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(1).Width = 31.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).Label = "판독일자"
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(2).Width = 86.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).Label = "코드"
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(3).Width = 80.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).Label = "명칭"
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(4).Width = 254.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).Label = "판독번호"
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(5).Width = 93.0!
        TextCellType20.Multiline = True
        TextCellType20.ReadOnly = True
        TextCellType20.WordWrap = True
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).CellType = TextCellType20
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).Label = "판독결과"
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(6).Width = 374.0!
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).Label = "판독의사"
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_PanDokResult_Sheet1.Columns.Get(7).Width = 74.0!
        '
        'spr_PanDokResult_Sheet1.DefaultStyle
        '
        Me.spr_PanDokResult_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.DefaultStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_PanDokResult_Sheet1.FilterBar.DefaultStyle
        '
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.FilterBarHeaderStyle
        '
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_PanDokResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_PanDokResult_Sheet1.RowHeader.Columns.Default
        '
        Me.spr_PanDokResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_PanDokResult_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.RowHeader.DefaultStyle
        '
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.RowHeader.Rows.Default
        '
        Me.spr_PanDokResult_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_PanDokResult_Sheet1.SheetCornerStyle
        '
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_PanDokResult_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_PanDokResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.com_Part)
        Me.PanelEx4.Controls.Add(Me.LabelX10)
        Me.PanelEx4.Controls.Add(Me.BangsaEndDate)
        Me.PanelEx4.Controls.Add(Me.dt_BSymd)
        Me.PanelEx4.Controls.Add(Me.LabelX12)
        Me.PanelEx4.Controls.Add(Me.LabelX13)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(1264, 33)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 4
        '
        'com_Part
        '
        Me.com_Part.DisplayMember = "Myung"
        Me.com_Part.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Part.DropDownColumns = "Code,Myung"
        Me.com_Part.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "명칭"
        Me.com_Part.DropDownHeight = 100
        Me.com_Part.DropDownWidth = 200
        Me.com_Part.FormattingEnabled = True
        Me.com_Part.IntegralHeight = False
        Me.com_Part.ItemHeight = 16
        Me.com_Part.Location = New System.Drawing.Point(464, 4)
        Me.com_Part.Name = "com_Part"
        Me.com_Part.Size = New System.Drawing.Size(152, 22)
        Me.com_Part.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_Part.TabIndex = 127
        Me.com_Part.ValueMember = "Code"
        '
        'LabelX10
        '
        Me.LabelX10.AutoSize = True
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Location = New System.Drawing.Point(213, 9)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(14, 16)
        Me.LabelX10.TabIndex = 126
        Me.LabelX10.Text = "-"
        '
        'BangsaEndDate
        '
        '
        '
        '
        Me.BangsaEndDate.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.BangsaEndDate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.BangsaEndDate.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.BangsaEndDate.ButtonDropDown.Visible = True
        Me.BangsaEndDate.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.BangsaEndDate.IsPopupCalendarOpen = False
        Me.BangsaEndDate.Location = New System.Drawing.Point(227, 5)
        '
        '
        '
        Me.BangsaEndDate.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BangsaEndDate.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.BangsaEndDate.MonthCalendar.ClearButtonVisible = True
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.BangsaEndDate.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BangsaEndDate.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.BangsaEndDate.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.BangsaEndDate.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.BangsaEndDate.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.BangsaEndDate.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BangsaEndDate.MonthCalendar.TodayButtonVisible = True
        Me.BangsaEndDate.Name = "dt_BEymd"
        Me.BangsaEndDate.Size = New System.Drawing.Size(123, 21)
        Me.BangsaEndDate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BangsaEndDate.TabIndex = 120
        Me.BangsaEndDate.Value = New Date(2018, 1, 3, 15, 42, 39, 0)
        '
        'dt_BSymd
        '
        '
        '
        '
        Me.dt_BSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_BSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_BSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_BSymd.ButtonDropDown.Visible = True
        Me.dt_BSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_BSymd.IsPopupCalendarOpen = False
        Me.dt_BSymd.Location = New System.Drawing.Point(89, 5)
        '
        '
        '
        Me.dt_BSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_BSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_BSymd.MonthCalendar.ClearButtonVisible = True
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_BSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_BSymd.MonthCalendar.DisplayMonth = New Date(2018, 1, 1, 0, 0, 0, 0)
        Me.dt_BSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_BSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_BSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_BSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_BSymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_BSymd.Name = "dt_BSymd"
        Me.dt_BSymd.Size = New System.Drawing.Size(123, 21)
        Me.dt_BSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dt_BSymd.TabIndex = 120
        Me.dt_BSymd.Value = New Date(2018, 1, 3, 15, 42, 39, 0)
        '
        'LabelX12
        '
        Me.LabelX12.AutoSize = True
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX12.Location = New System.Drawing.Point(8, 8)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(79, 18)
        Me.LabelX12.Symbol = ChrW(&HF0DA)
        Me.LabelX12.SymbolSize = 10.0!
        Me.LabelX12.TabIndex = 119
        Me.LabelX12.Text = "검색일자"
        '
        'LabelX13
        '
        Me.LabelX13.AutoSize = True
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelX13.Location = New System.Drawing.Point(381, 7)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(79, 18)
        Me.LabelX13.Symbol = ChrW(&HF0DA)
        Me.LabelX13.SymbolSize = 10.0!
        Me.LabelX13.TabIndex = 119
        Me.LabelX13.Text = "촬영부위"
        '
        'TabItem_Pandok
        '
        Me.TabItem_Pandok.AttachedControl = Me.SuperTabControlPanel3
        Me.TabItem_Pandok.GlobalItem = False
        Me.TabItem_Pandok.Name = "TabItem_Pandok"
        Me.TabItem_Pandok.Text = "방사선판독결과"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.spr_BloodResult)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(1264, 557)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.TabItem_Blood
        '
        'spr_BloodResult
        '
        Me.spr_BloodResult.AccessibleDescription = ""
        Me.spr_BloodResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_BloodResult.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_BloodResult.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BloodResult.HorizontalScrollBar.Name = ""
        Me.spr_BloodResult.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer5
        Me.spr_BloodResult.Location = New System.Drawing.Point(0, 0)
        Me.spr_BloodResult.Name = "spr_BloodResult"
        Me.spr_BloodResult.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BloodResult_Sheet1})
        Me.spr_BloodResult.Size = New System.Drawing.Size(1264, 557)
        Me.spr_BloodResult.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_BloodResult.TabIndex = 1
        '
        'spr_BloodResult_Sheet1
        '
        Me.spr_BloodResult_Sheet1.Reset()
        Me.spr_BloodResult_Sheet1.SheetName = "Sheet1"
        Me.spr_BloodResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BloodResult_Sheet1.ColumnCount = 11
        Me.spr_BloodResult_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        '
        'spr_BloodResult_Sheet1.ColumnFooter.Columns.Default
        '
        Me.spr_BloodResult_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle
        '
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.ColumnFooter.Rows.Default
        '
        Me.spr_BloodResult_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "출고일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "혈액번호"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "혈액형"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "검사일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "검사자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "출고자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "수령인"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "입고일자"
        Me.spr_BloodResult_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "유효기간"
        '
        'spr_BloodResult_Sheet1.ColumnHeader.Columns.Default
        '
        Me.spr_BloodResult_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle
        '
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.ColumnHeader.Rows.Default
        '
        Me.spr_BloodResult_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BloodResult_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Label = "출고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Tag = "출고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(0).Width = 71.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(1).Label = "코드"
        Me.spr_BloodResult_Sheet1.Columns.Get(1).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(1).Tag = "코드"
        Me.spr_BloodResult_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(1).Width = 80.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(2).Label = "명칭"
        Me.spr_BloodResult_Sheet1.Columns.Get(2).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.spr_BloodResult_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(2).Width = 254.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Label = "혈액번호"
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Tag = "혈액번호"
        Me.spr_BloodResult_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(3).Width = 55.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Label = "혈액형"
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Tag = "혈액형"
        Me.spr_BloodResult_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(4).Width = 43.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Label = "검사일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Tag = "검사일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(5).Width = 71.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(6).Label = "검사자"
        Me.spr_BloodResult_Sheet1.Columns.Get(6).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(6).Tag = "검사자"
        Me.spr_BloodResult_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(7).Label = "출고자"
        Me.spr_BloodResult_Sheet1.Columns.Get(7).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(7).Tag = "출고자"
        Me.spr_BloodResult_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_BloodResult_Sheet1.Columns.Get(8).Label = "수령인"
        Me.spr_BloodResult_Sheet1.Columns.Get(8).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(8).Tag = "수령인"
        Me.spr_BloodResult_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Label = "입고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Tag = "입고일자"
        Me.spr_BloodResult_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(9).Width = 73.0!
        Me.spr_BloodResult_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Label = "유효기간"
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Locked = True
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Tag = "유효기간"
        Me.spr_BloodResult_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BloodResult_Sheet1.Columns.Get(10).Width = 75.0!
        '
        'spr_BloodResult_Sheet1.DefaultStyle
        '
        Me.spr_BloodResult_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.DefaultStyle.Locked = False
        Me.spr_BloodResult_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'spr_BloodResult_Sheet1.FilterBar.DefaultStyle
        '
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.FilterBarHeaderStyle
        '
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BloodResult_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        '
        'spr_BloodResult_Sheet1.RowHeader.Columns.Default
        '
        Me.spr_BloodResult_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BloodResult_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.RowHeader.DefaultStyle
        '
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.RowHeader.Rows.Default
        '
        Me.spr_BloodResult_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        '
        'spr_BloodResult_Sheet1.SheetCornerStyle
        '
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BloodResult_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.spr_BloodResult_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem_Blood
        '
        Me.TabItem_Blood.AttachedControl = Me.SuperTabControlPanel4
        Me.TabItem_Blood.GlobalItem = False
        Me.TabItem_Blood.Name = "TabItem_Blood"
        Me.TabItem_Blood.Text = "혈액출고"
        '
        'ContextMenuBar1
        '
        Me.ContextMenuBar1.AntiAlias = True
        Me.ContextMenuBar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.ContextMenuBar1.IsMaximized = False
        Me.ContextMenuBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.btn_POPPanDok, Me.ButtonItem3, Me.ButtonItem4})
        Me.ContextMenuBar1.Location = New System.Drawing.Point(435, 221)
        Me.ContextMenuBar1.Name = "ContextMenuBar1"
        Me.ContextMenuBar1.Size = New System.Drawing.Size(443, 27)
        Me.ContextMenuBar1.Stretch = True
        Me.ContextMenuBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ContextMenuBar1.TabIndex = 20
        Me.ContextMenuBar1.TabStop = False
        Me.ContextMenuBar1.Text = "ContextMenuBar1"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.AutoExpandOnClick = True
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'btn_POPPanDok
        '
        Me.btn_POPPanDok.AutoExpandOnClick = True
        Me.btn_POPPanDok.Name = "btn_POPPanDok"
        Me.btn_POPPanDok.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_PanDokInput})
        Me.btn_POPPanDok.Text = "판독선택"
        '
        'btn_PanDokInput
        '
        Me.btn_PanDokInput.Name = "btn_PanDokInput"
        Me.btn_PanDokInput.Text = "판독입력"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.AutoExpandOnClick = True
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "ButtonItem3"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.AutoExpandOnClick = True
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "ButtonItem4"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ctmsTest
        '
        Me.ctmsTest.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi참고사항등록})
        Me.ctmsTest.Name = "ctms"
        Me.ctmsTest.Size = New System.Drawing.Size(175, 26)
        '
        'tsmi참고사항등록
        '
        Me.tsmi참고사항등록.Name = "tsmi참고사항등록"
        Me.tsmi참고사항등록.Size = New System.Drawing.Size(174, 22)
        Me.tsmi참고사항등록.Text = "참고사항으로 등록"
        '
        'frmJiwonResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 641)
        Me.Controls.Add(Me.ContextMenuBar1)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.EnableGlass = False
        Me.Icon = CType(ResourceManager1.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJiwonResult"
        Me.Text = "지원실결과"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        CType(Me.dt_STymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        CType(Me.Tab_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Main.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.spr_GamsaResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_GamsaResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_GamsaResult_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel2.PerformLayout()
        CType(Me.dt_Geymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        Me.pnl_PandoxReading.ResumeLayout(False)
        CType(Me.spr_Reading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_Reading_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BangsaResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BangsaResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.spr_PanDokResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_PanDokResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        CType(Me.BangsaEndDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dt_BSymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.spr_BloodResult, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BloodResult_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsTest.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
