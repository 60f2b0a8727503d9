Partial Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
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
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType5 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType3 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer3 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType6 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin2 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer4 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType7 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType4 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin2 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Dim TextCellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.opt_jSang2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt_jSang1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Detail = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Engmyung = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprSeek1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek1_분류별 = New FarPoint.Win.Spread.SheetView()
        Me.sprSeek1_상병별 = New FarPoint.Win.Spread.SheetView()
        Me.sprSeek1_묶음별 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSeek1 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbSeek1 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSeek1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tvwCode = New DevComponents.AdvTree.AdvTree()
        Me.Node1 = New DevComponents.AdvTree.Node()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.pnlSeek2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtSeek2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlSeek2AndOr = New System.Windows.Forms.Panel()
        Me.txtSeek2_2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnAndOR = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbSeek2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.sprSeek2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek2_분류별 = New FarPoint.Win.Spread.SheetView()
        Me.sprSeek2_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSeek2_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.ctmsSeek2Sk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.진료실상병으로저장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.진료실상병삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsSeek1Mc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.진료실묶음으로저장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.진료실묶음삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.묶음색상설정전체ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.묶음색상설정아이디별ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmsSeek2McBlocked = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.묶음블럭추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.popMc = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.bBtn진료실묶음저장 = New DevExpress.XtraBars.BarButtonItem()
        Me.bBtn진료실묶음삭제 = New DevExpress.XtraBars.BarButtonItem()
        Me.bEdit묶음색상전체 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.bEdit묶음색상ID = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemColorEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemColorEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.pnlTop.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSeek1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek1_분류별, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek1_상병별, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek1_묶음별, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeek1.SuspendLayout()
        CType(Me.tvwCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeek2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSeek2AndOr.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sprSeek2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek2_분류별, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek2_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek2_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsSeek2Sk.SuspendLayout()
        Me.ctmsSeek1Mc.SuspendLayout()
        Me.ctmsSeek2McBlocked.SuspendLayout()
        CType(Me.popMc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.opt_jSang2)
        Me.pnlTop.Controls.Add(Me.opt_jSang1)
        Me.pnlTop.Controls.Add(Me.chk_Detail)
        Me.pnlTop.Controls.Add(Me.chk_Engmyung)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(352, 25)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 16
        '
        'opt_jSang2
        '
        Me.opt_jSang2.AutoSize = True
        '
        '
        '
        Me.opt_jSang2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_jSang2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_jSang2.Location = New System.Drawing.Point(79, 4)
        Me.opt_jSang2.Name = "opt_jSang2"
        Me.opt_jSang2.Size = New System.Drawing.Size(88, 18)
        Me.opt_jSang2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_jSang2.TabIndex = 3
        Me.opt_jSang2.Text = "진료실묶음"
        '
        'opt_jSang1
        '
        Me.opt_jSang1.AutoSize = True
        '
        '
        '
        Me.opt_jSang1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt_jSang1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt_jSang1.Checked = True
        Me.opt_jSang1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt_jSang1.CheckValue = "Y"
        Me.opt_jSang1.Location = New System.Drawing.Point(5, 4)
        Me.opt_jSang1.Name = "opt_jSang1"
        Me.opt_jSang1.Size = New System.Drawing.Size(76, 18)
        Me.opt_jSang1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt_jSang1.TabIndex = 3
        Me.opt_jSang1.Text = "전체묶음"
        '
        'chk_Detail
        '
        Me.chk_Detail.AutoSize = True
        '
        '
        '
        Me.chk_Detail.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Detail.Location = New System.Drawing.Point(170, 4)
        Me.chk_Detail.Name = "chk_Detail"
        Me.chk_Detail.Size = New System.Drawing.Size(76, 18)
        Me.chk_Detail.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Detail.TabIndex = 2
        Me.chk_Detail.Text = "세부상병"
        Me.chk_Detail.Visible = False
        '
        'chk_Engmyung
        '
        Me.chk_Engmyung.AutoSize = True
        '
        '
        '
        Me.chk_Engmyung.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Engmyung.Location = New System.Drawing.Point(250, 4)
        Me.chk_Engmyung.Name = "chk_Engmyung"
        Me.chk_Engmyung.Size = New System.Drawing.Size(51, 18)
        Me.chk_Engmyung.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Engmyung.TabIndex = 2
        Me.chk_Engmyung.Text = "영문"
        Me.chk_Engmyung.Visible = False
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.sprSeek1)
        Me.PanelEx1.Controls.Add(Me.pnlSeek1)
        Me.PanelEx1.Controls.Add(Me.tvwCode)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 25)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(352, 255)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 20
        '
        'sprSeek1
        '
        Me.sprSeek1.AccessibleDescription = "sprSeek1, 분류별, Row 0, Column 0, "
        Me.sprSeek1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        Me.sprSeek1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek1.HorizontalScrollBar.Name = ""
        Me.sprSeek1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprSeek1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSeek1.Location = New System.Drawing.Point(131, 28)
        Me.sprSeek1.Name = "sprSeek1"
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Font = Nothing
        EnhancedColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Name = Nothing
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer1.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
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
        EnhancedColumnHeaderRenderer2.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Name = Nothing
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer2.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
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
        EnhancedRowHeaderRenderer1.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle4.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.Renderer = EnhancedCornerRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.SystemColors.Window
        NamedStyle6.CellType = GeneralCellType4
        NamedStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle6.Renderer = GeneralCellType4
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek1_분류별, Me.sprSeek1_상병별, Me.sprSeek1_묶음별})
        Me.sprSeek1.Size = New System.Drawing.Size(221, 227)
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Font = Nothing
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Name = Nothing
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer3.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle7.Renderer = EnhancedColumnHeaderRenderer3
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle7
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Font = Nothing
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Name = Nothing
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer4.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle8.Renderer = EnhancedColumnHeaderRenderer4
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle8
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.Renderer = EnhancedCornerRenderer2
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.CornerDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.SystemColors.Window
        NamedStyle10.CellType = GeneralCellType5
        NamedStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle10.Renderer = GeneralCellType5
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle10.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.DefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType2.FormatString = ""
        NamedStyle11.CellType = FilterBarCellType2
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.Renderer = FilterBarCellType2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle11.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.FilterBarDefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Font = Nothing
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Name = Nothing
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer2.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle12.Renderer = EnhancedRowHeaderRenderer2
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.FilterBarHeaderDefaultStyle = NamedStyle12
        SpreadSkin1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin1.Name = "CustomSkin2"
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Font = Nothing
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Name = Nothing
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer3.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer3
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle13
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer2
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
        Me.sprSeek1.Skin = SpreadSkin1
        Me.sprSeek1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6})
        Me.sprSeek1.TabIndex = 29
        Me.sprSeek1.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprSeek1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprSeek1.ActiveSheetIndex = 2
        '
        'sprSeek1_분류별
        '
        Me.sprSeek1_분류별.Reset()
        Me.sprSeek1_분류별.SheetName = "분류별"
        Me.sprSeek1_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek1_분류별.ColumnCount = 4
        Me.sprSeek1_분류별.RowCount = 1
        Me.sprSeek1_분류별.RowHeader.ColumnCount = 0
        Me.sprSeek1_분류별.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek1_분류별.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 0).Value = "분류"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 2).Value = "대분류"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 3).Value = "중분류"
        Me.sprSeek1_분류별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.Columns.Get(0).CellType = TextCellType4
        Me.sprSeek1_분류별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(0).Label = "분류"
        Me.sprSeek1_분류별.Columns.Get(0).Locked = True
        Me.sprSeek1_분류별.Columns.Get(0).Tag = "분류"
        Me.sprSeek1_분류별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(0).Width = 55.0!
        Me.sprSeek1_분류별.Columns.Get(1).CellType = TextCellType5
        Me.sprSeek1_분류별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(1).Label = "명칭"
        Me.sprSeek1_분류별.Columns.Get(1).Locked = True
        Me.sprSeek1_분류별.Columns.Get(1).Tag = "명칭"
        Me.sprSeek1_분류별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(1).Width = 150.0!
        Me.sprSeek1_분류별.Columns.Get(2).CellType = TextCellType6
        Me.sprSeek1_분류별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(2).Label = "대분류"
        Me.sprSeek1_분류별.Columns.Get(2).Locked = True
        Me.sprSeek1_분류별.Columns.Get(2).Tag = "대분류"
        Me.sprSeek1_분류별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(2).Width = 69.0!
        Me.sprSeek1_분류별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(3).Label = "중분류"
        Me.sprSeek1_분류별.Columns.Get(3).Tag = "중분류"
        Me.sprSeek1_분류별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.FilterBarHeaderStyle.Locked = False
        Me.sprSeek1_분류별.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_분류별.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek1_분류별.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek1_분류별.Protect = True
        Me.sprSeek1_분류별.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek1_분류별.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek1_분류별.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek1_분류별.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.SheetCornerStyle.Locked = False
        Me.sprSeek1_분류별.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek1_분류별.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSeek1_상병별
        '
        Me.sprSeek1_상병별.Reset()
        Me.sprSeek1_상병별.SheetName = "상병별"
        Me.sprSeek1_상병별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek1_상병별.ColumnCount = 5
        Me.sprSeek1_상병별.RowCount = 1
        Me.sprSeek1_상병별.RowHeader.ColumnCount = 0
        Me.sprSeek1_상병별.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek1_상병별.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ColumnHeader.Cells.Get(0, 0).Value = "분류명칭"
        Me.sprSeek1_상병별.ColumnHeader.Cells.Get(0, 1).Value = "항"
        Me.sprSeek1_상병별.ColumnHeader.Cells.Get(0, 2).Value = "목"
        Me.sprSeek1_상병별.ColumnHeader.Cells.Get(0, 3).Value = "시작"
        Me.sprSeek1_상병별.ColumnHeader.Cells.Get(0, 4).Value = "종료"
        Me.sprSeek1_상병별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.Columns.Get(0).CellType = TextCellType7
        Me.sprSeek1_상병별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_상병별.Columns.Get(0).Label = "분류명칭"
        Me.sprSeek1_상병별.Columns.Get(0).Locked = True
        Me.sprSeek1_상병별.Columns.Get(0).Tag = "분류명칭"
        Me.sprSeek1_상병별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_상병별.Columns.Get(0).Width = 205.0!
        Me.sprSeek1_상병별.Columns.Get(1).CellType = TextCellType8
        Me.sprSeek1_상병별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_상병별.Columns.Get(1).Label = "항"
        Me.sprSeek1_상병별.Columns.Get(1).Locked = True
        Me.sprSeek1_상병별.Columns.Get(1).Tag = "항"
        Me.sprSeek1_상병별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_상병별.Columns.Get(1).Width = 41.0!
        Me.sprSeek1_상병별.Columns.Get(2).CellType = TextCellType9
        Me.sprSeek1_상병별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_상병별.Columns.Get(2).Label = "목"
        Me.sprSeek1_상병별.Columns.Get(2).Locked = True
        Me.sprSeek1_상병별.Columns.Get(2).Tag = "목"
        Me.sprSeek1_상병별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_상병별.Columns.Get(2).Width = 41.0!
        Me.sprSeek1_상병별.Columns.Get(3).CellType = TextCellType10
        Me.sprSeek1_상병별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_상병별.Columns.Get(3).Label = "시작"
        Me.sprSeek1_상병별.Columns.Get(3).Locked = True
        Me.sprSeek1_상병별.Columns.Get(3).Tag = "시작"
        Me.sprSeek1_상병별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_상병별.Columns.Get(4).CellType = TextCellType11
        Me.sprSeek1_상병별.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_상병별.Columns.Get(4).Label = "종료"
        Me.sprSeek1_상병별.Columns.Get(4).Locked = True
        Me.sprSeek1_상병별.Columns.Get(4).Tag = "종료"
        Me.sprSeek1_상병별.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_상병별.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.DefaultStyle.Locked = False
        Me.sprSeek1_상병별.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.FilterBarHeaderStyle.Locked = False
        Me.sprSeek1_상병별.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_상병별.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek1_상병별.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek1_상병별.Protect = True
        Me.sprSeek1_상병별.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek1_상병별.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek1_상병별.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek1_상병별.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_상병별.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_상병별.SheetCornerStyle.Locked = False
        Me.sprSeek1_상병별.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek1_상병별.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_상병별.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_상병별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSeek1_묶음별
        '
        Me.sprSeek1_묶음별.Reset()
        Me.sprSeek1_묶음별.SheetName = "묶음별"
        Me.sprSeek1_묶음별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek1_묶음별.ColumnCount = 4
        Me.sprSeek1_묶음별.RowCount = 1
        Me.sprSeek1_묶음별.RowHeader.ColumnCount = 0
        Me.sprSeek1_묶음별.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek1_묶음별.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ColumnHeader.Cells.Get(0, 0).Value = "묶음코드"
        Me.sprSeek1_묶음별.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSeek1_묶음별.ColumnHeader.Cells.Get(0, 2).Value = "부서"
        Me.sprSeek1_묶음별.ColumnHeader.Cells.Get(0, 3).Value = "풀림여부"
        Me.sprSeek1_묶음별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.Columns.Get(0).CellType = TextCellType12
        Me.sprSeek1_묶음별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_묶음별.Columns.Get(0).Label = "묶음코드"
        Me.sprSeek1_묶음별.Columns.Get(0).Locked = True
        Me.sprSeek1_묶음별.Columns.Get(0).Tag = "묶음코드"
        Me.sprSeek1_묶음별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_묶음별.Columns.Get(0).Width = 65.0!
        Me.sprSeek1_묶음별.Columns.Get(1).CellType = TextCellType13
        Me.sprSeek1_묶음별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_묶음별.Columns.Get(1).Label = "명칭"
        Me.sprSeek1_묶음별.Columns.Get(1).Locked = True
        Me.sprSeek1_묶음별.Columns.Get(1).Tag = "명칭"
        Me.sprSeek1_묶음별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_묶음별.Columns.Get(1).Width = 140.0!
        Me.sprSeek1_묶음별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek1_묶음별.Columns.Get(2).Label = "부서"
        Me.sprSeek1_묶음별.Columns.Get(2).Locked = True
        Me.sprSeek1_묶음별.Columns.Get(2).Tag = "부서"
        Me.sprSeek1_묶음별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_묶음별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek1_묶음별.Columns.Get(3).Label = "풀림여부"
        Me.sprSeek1_묶음별.Columns.Get(3).Locked = True
        Me.sprSeek1_묶음별.Columns.Get(3).Tag = "풀림여부"
        Me.sprSeek1_묶음별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_묶음별.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.DefaultStyle.Locked = False
        Me.sprSeek1_묶음별.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.Locked = False
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek1_묶음별.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek1_묶음별.Protect = True
        Me.sprSeek1_묶음별.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek1_묶음별.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek1_묶음별.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek1_묶음별.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_묶음별.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_묶음별.SheetCornerStyle.Locked = False
        Me.sprSeek1_묶음별.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek1_묶음별.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_묶음별.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_묶음별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'pnlSeek1
        '
        Me.pnlSeek1.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlSeek1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlSeek1.Controls.Add(Me.cmbSeek1)
        Me.pnlSeek1.Controls.Add(Me.txtSeek1)
        Me.pnlSeek1.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSeek1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSeek1.Location = New System.Drawing.Point(131, 0)
        Me.pnlSeek1.Name = "pnlSeek1"
        Me.pnlSeek1.Size = New System.Drawing.Size(221, 28)
        Me.pnlSeek1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSeek1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.pnlSeek1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.pnlSeek1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSeek1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSeek1.Style.GradientAngle = 90
        Me.pnlSeek1.TabIndex = 28
        '
        'cmbSeek1
        '
        Me.cmbSeek1.DisplayMember = "Text"
        Me.cmbSeek1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSeek1.FormattingEnabled = True
        Me.cmbSeek1.ItemHeight = 15
        Me.cmbSeek1.Location = New System.Drawing.Point(4, 3)
        Me.cmbSeek1.Name = "cmbSeek1"
        Me.cmbSeek1.Size = New System.Drawing.Size(81, 21)
        Me.cmbSeek1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSeek1.TabIndex = 2
        '
        'txtSeek1
        '
        '
        '
        '
        Me.txtSeek1.Border.Class = "TextBoxBorder"
        Me.txtSeek1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek1.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSeek1.Location = New System.Drawing.Point(87, 3)
        Me.txtSeek1.Name = "txtSeek1"
        Me.txtSeek1.PreventEnterBeep = True
        Me.txtSeek1.Size = New System.Drawing.Size(131, 21)
        Me.txtSeek1.TabIndex = 1
        '
        'tvwCode
        '
        Me.tvwCode.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvwCode.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.tvwCode.BackgroundStyle.Class = "TreeBorderKey"
        Me.tvwCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tvwCode.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwCode.DragDropEnabled = False
        Me.tvwCode.DragDropNodeCopyEnabled = False
        Me.tvwCode.ExpandWidth = 16
        Me.tvwCode.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.tvwCode.Location = New System.Drawing.Point(0, 0)
        Me.tvwCode.Name = "tvwCode"
        Me.tvwCode.Nodes.AddRange(New DevComponents.AdvTree.Node() {Me.Node1})
        Me.tvwCode.NodesConnector = Me.NodeConnector2
        Me.tvwCode.NodeStyle = Me.ElementStyle1
        Me.tvwCode.PaintDragDropInsertMarker = False
        Me.tvwCode.PathSeparator = ";"
        Me.tvwCode.Size = New System.Drawing.Size(131, 255)
        Me.tvwCode.Styles.Add(Me.ElementStyle1)
        Me.tvwCode.TabIndex = 20
        Me.tvwCode.Text = "AdvTree1"
        '
        'Node1
        '
        Me.Node1.Expanded = True
        Me.Node1.Name = "Node1"
        Me.Node1.Text = "Node1"
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'pnlSeek2
        '
        Me.pnlSeek2.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlSeek2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlSeek2.Controls.Add(Me.Panel3)
        Me.pnlSeek2.Controls.Add(Me.pnlSeek2AndOr)
        Me.pnlSeek2.Controls.Add(Me.Panel1)
        Me.pnlSeek2.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSeek2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSeek2.Location = New System.Drawing.Point(0, 280)
        Me.pnlSeek2.Name = "pnlSeek2"
        Me.pnlSeek2.Size = New System.Drawing.Size(352, 29)
        Me.pnlSeek2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSeek2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.pnlSeek2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.pnlSeek2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSeek2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSeek2.Style.GradientAngle = 90
        Me.pnlSeek2.TabIndex = 24
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtSeek2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(87, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(115, 29)
        Me.Panel3.TabIndex = 2
        '
        'txtSeek2
        '
        Me.txtSeek2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSeek2.Border.Class = "TextBoxBorder"
        Me.txtSeek2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSeek2.Location = New System.Drawing.Point(3, 4)
        Me.txtSeek2.Name = "txtSeek2"
        Me.txtSeek2.PreventEnterBeep = True
        Me.txtSeek2.Size = New System.Drawing.Size(109, 21)
        Me.txtSeek2.TabIndex = 1
        '
        'pnlSeek2AndOr
        '
        Me.pnlSeek2AndOr.Controls.Add(Me.txtSeek2_2)
        Me.pnlSeek2AndOr.Controls.Add(Me.btnAndOR)
        Me.pnlSeek2AndOr.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSeek2AndOr.Location = New System.Drawing.Point(202, 0)
        Me.pnlSeek2AndOr.Name = "pnlSeek2AndOr"
        Me.pnlSeek2AndOr.Size = New System.Drawing.Size(150, 29)
        Me.pnlSeek2AndOr.TabIndex = 2
        '
        'txtSeek2_2
        '
        Me.txtSeek2_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSeek2_2.Border.Class = "TextBoxBorder"
        Me.txtSeek2_2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek2_2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSeek2_2.Location = New System.Drawing.Point(42, 4)
        Me.txtSeek2_2.Name = "txtSeek2_2"
        Me.txtSeek2_2.PreventEnterBeep = True
        Me.txtSeek2_2.Size = New System.Drawing.Size(105, 21)
        Me.txtSeek2_2.TabIndex = 2
        '
        'btnAndOR
        '
        Me.btnAndOR.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAndOR.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAndOR.Location = New System.Drawing.Point(1, 4)
        Me.btnAndOR.Name = "btnAndOR"
        Me.btnAndOR.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnAndOR.Size = New System.Drawing.Size(37, 21)
        Me.btnAndOR.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnAndOR.TabIndex = 0
        Me.btnAndOR.TabStop = False
        Me.btnAndOR.Text = "AND"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbSeek2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(87, 29)
        Me.Panel1.TabIndex = 0
        '
        'cmbSeek2
        '
        Me.cmbSeek2.DisplayMember = "Text"
        Me.cmbSeek2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSeek2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeek2.FormattingEnabled = True
        Me.cmbSeek2.ItemHeight = 16
        Me.cmbSeek2.Location = New System.Drawing.Point(3, 4)
        Me.cmbSeek2.Name = "cmbSeek2"
        Me.cmbSeek2.Size = New System.Drawing.Size(81, 22)
        Me.cmbSeek2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSeek2.TabIndex = 3
        '
        'sprSeek2
        '
        Me.sprSeek2.AccessibleDescription = "sprSeek2, 분류별, Row 0, Column 0"
        Me.sprSeek2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek2.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        Me.sprSeek2.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek2.HorizontalScrollBar.Name = ""
        Me.sprSeek2.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.sprSeek2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprSeek2.Location = New System.Drawing.Point(0, 309)
        Me.sprSeek2.Name = "sprSeek2"
        NamedStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer5.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.Font = Nothing
        EnhancedColumnHeaderRenderer5.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer5.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.Name = Nothing
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer5.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle14.Renderer = EnhancedColumnHeaderRenderer5
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType3.FormatString = ""
        NamedStyle15.CellType = FilterBarCellType3
        NamedStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.Renderer = FilterBarCellType3
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer6.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.Font = Nothing
        EnhancedColumnHeaderRenderer6.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer6.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.Name = Nothing
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer6.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle16.Renderer = EnhancedColumnHeaderRenderer6
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.Font = Nothing
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.Name = Nothing
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer4.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle17.Renderer = EnhancedRowHeaderRenderer4
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle18.Renderer = EnhancedCornerRenderer3
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle19.BackColor = System.Drawing.SystemColors.Window
        NamedStyle19.CellType = GeneralCellType6
        NamedStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle19.Renderer = GeneralCellType6
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek2_분류별, Me.sprSeek2_Sheet1, Me.sprSeek2_Sheet2})
        Me.sprSeek2.Size = New System.Drawing.Size(352, 355)
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer7.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer7.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer7.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer7.Font = Nothing
        EnhancedColumnHeaderRenderer7.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer7.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer7.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer7.Name = Nothing
        EnhancedColumnHeaderRenderer7.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer7.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle20.Renderer = EnhancedColumnHeaderRenderer7
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnFooterDefaultStyle = NamedStyle20
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer8.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.Font = Nothing
        EnhancedColumnHeaderRenderer8.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedColumnHeaderRenderer8.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.Name = Nothing
        EnhancedColumnHeaderRenderer8.TextRotationAngle = 0.0R
        EnhancedColumnHeaderRenderer8.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle21.Renderer = EnhancedColumnHeaderRenderer8
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnHeaderDefaultStyle = NamedStyle21
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle22.Renderer = EnhancedCornerRenderer4
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.CornerDefaultStyle = NamedStyle22
        NamedStyle23.BackColor = System.Drawing.SystemColors.Window
        NamedStyle23.CellType = GeneralCellType7
        NamedStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle23.Renderer = GeneralCellType7
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        SpreadSkin2.DefaultStyle = NamedStyle23
        NamedStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType4.FormatString = ""
        NamedStyle24.CellType = FilterBarCellType4
        NamedStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle24.Renderer = FilterBarCellType4
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.FilterBarDefaultStyle = NamedStyle24
        NamedStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer5.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer5.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer5.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer5.Font = Nothing
        EnhancedRowHeaderRenderer5.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer5.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer5.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer5.Name = Nothing
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer5.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle25.Renderer = EnhancedRowHeaderRenderer5
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle25.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin2.FilterBarHeaderDefaultStyle = NamedStyle25
        SpreadSkin2.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin2.InterfaceRenderer = EnhancedInterfaceRenderer2
        SpreadSkin2.Name = "CustomSkin2"
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer6.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer6.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer6.Font = Nothing
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer6.HorizontalAlignment = CType(0, FarPoint.Win.HorizontalAlignment)
        EnhancedRowHeaderRenderer6.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer6.Name = Nothing
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer6.VerticalAlignment = CType(0, FarPoint.Win.VerticalAlignment)
        NamedStyle26.Renderer = EnhancedRowHeaderRenderer6
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin2.RowHeaderDefaultStyle = NamedStyle26
        SpreadSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer4
        SpreadSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        StatusBarSkin2.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(247, Byte), Integer))
        StatusBarSkin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin2.ForeColor = System.Drawing.Color.Black
        StatusBarSkin2.Name = "Office2007"
        StatusBarSkin2.ZoomButtonHoverColor = System.Drawing.Color.Gray
        StatusBarSkin2.ZoomSliderColor = System.Drawing.Color.Black
        StatusBarSkin2.ZoomSliderHoverColor = System.Drawing.Color.Gray
        StatusBarSkin2.ZoomSliderTrackColor = System.Drawing.Color.Black
        SpreadSkin2.StatusBarSkin = StatusBarSkin2
        Me.sprSeek2.Skin = SpreadSkin2
        Me.sprSeek2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle14, NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19})
        Me.sprSeek2.TabIndex = 3
        Me.sprSeek2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprSeek2.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Floating
        Me.sprSeek2.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek2.VerticalScrollBar.Name = ""
        Me.sprSeek2.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer5
        Me.sprSeek2.ActiveSheetIndex = 2
        '
        'sprSeek2_분류별
        '
        Me.sprSeek2_분류별.Reset()
        Me.sprSeek2_분류별.SheetName = "분류별"
        Me.sprSeek2_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek2_분류별.ColumnCount = 21
        Me.sprSeek2_분류별.RowCount = 1
        Me.sprSeek2_분류별.RowHeader.ColumnCount = 0
        Me.sprSeek2_분류별.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek2_분류별.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 3).Value = "항"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 4).Value = "목"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 5).Value = "단가"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 6).Value = "퇴장"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 7).Value = "예"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 8).Value = "가"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 9).Value = "적용일"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 10).Value = "중지일"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 11).Value = "yakgu"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 12).Value = "wechk"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 13).Value = "etc1"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 14).Value = "etc2"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 15).Value = "etc3"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 16).Value = "etc4"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 17).Value = "분류"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 18).Value = "lclass"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 19).Value = "mclass"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 20).Value = "sclass"
        Me.sprSeek2_분류별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.Columns.Get(0).CellType = TextCellType14
        Me.sprSeek2_분류별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(0).Label = "코드"
        Me.sprSeek2_분류별.Columns.Get(0).Locked = True
        Me.sprSeek2_분류별.Columns.Get(0).Tag = "코드"
        Me.sprSeek2_분류별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(1).CellType = TextCellType15
        Me.sprSeek2_분류별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(1).Label = "전산코드"
        Me.sprSeek2_분류별.Columns.Get(1).Locked = True
        Me.sprSeek2_분류별.Columns.Get(1).Tag = "전산코드"
        Me.sprSeek2_분류별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(1).Width = 68.0!
        Me.sprSeek2_분류별.Columns.Get(2).CellType = TextCellType16
        Me.sprSeek2_분류별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(2).Label = "명칭"
        Me.sprSeek2_분류별.Columns.Get(2).Locked = True
        Me.sprSeek2_분류별.Columns.Get(2).Tag = "명칭"
        Me.sprSeek2_분류별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(2).Width = 205.0!
        Me.sprSeek2_분류별.Columns.Get(3).CellType = TextCellType17
        Me.sprSeek2_분류별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(3).Label = "항"
        Me.sprSeek2_분류별.Columns.Get(3).Locked = True
        Me.sprSeek2_분류별.Columns.Get(3).Tag = "항"
        Me.sprSeek2_분류별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(3).Width = 21.0!
        Me.sprSeek2_분류별.Columns.Get(4).CellType = TextCellType18
        Me.sprSeek2_분류별.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(4).Label = "목"
        Me.sprSeek2_분류별.Columns.Get(4).Locked = True
        Me.sprSeek2_분류별.Columns.Get(4).Tag = "목"
        Me.sprSeek2_분류별.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(4).Width = 21.0!
        Me.sprSeek2_분류별.Columns.Get(5).CellType = TextCellType19
        Me.sprSeek2_분류별.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSeek2_분류별.Columns.Get(5).Label = "단가"
        Me.sprSeek2_분류별.Columns.Get(5).Locked = True
        Me.sprSeek2_분류별.Columns.Get(5).Tag = "단가"
        Me.sprSeek2_분류별.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(5).Width = 77.0!
        Me.sprSeek2_분류별.Columns.Get(6).CellType = TextCellType20
        Me.sprSeek2_분류별.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(6).Label = "퇴장"
        Me.sprSeek2_분류별.Columns.Get(6).Locked = True
        Me.sprSeek2_분류별.Columns.Get(6).Tag = "퇴장"
        Me.sprSeek2_분류별.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(6).Width = 77.0!
        Me.sprSeek2_분류별.Columns.Get(7).CellType = TextCellType21
        Me.sprSeek2_분류별.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(7).Label = "예"
        Me.sprSeek2_분류별.Columns.Get(7).Locked = True
        Me.sprSeek2_분류별.Columns.Get(7).Tag = "예"
        Me.sprSeek2_분류별.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(7).Width = 21.0!
        Me.sprSeek2_분류별.Columns.Get(8).CellType = TextCellType22
        Me.sprSeek2_분류별.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(8).Label = "가"
        Me.sprSeek2_분류별.Columns.Get(8).Locked = True
        Me.sprSeek2_분류별.Columns.Get(8).Tag = "가"
        Me.sprSeek2_분류별.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(8).Width = 21.0!
        Me.sprSeek2_분류별.Columns.Get(9).CellType = TextCellType23
        Me.sprSeek2_분류별.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(9).Label = "적용일"
        Me.sprSeek2_분류별.Columns.Get(9).Locked = True
        Me.sprSeek2_분류별.Columns.Get(9).Tag = "적용일"
        Me.sprSeek2_분류별.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(9).Width = 75.0!
        Me.sprSeek2_분류별.Columns.Get(10).CellType = TextCellType24
        Me.sprSeek2_분류별.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(10).Label = "중지일"
        Me.sprSeek2_분류별.Columns.Get(10).Locked = True
        Me.sprSeek2_분류별.Columns.Get(10).Tag = "중지일"
        Me.sprSeek2_분류별.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(10).Width = 75.0!
        Me.sprSeek2_분류별.Columns.Get(11).Label = "yakgu"
        Me.sprSeek2_분류별.Columns.Get(11).Tag = "yakgu"
        Me.sprSeek2_분류별.Columns.Get(12).Label = "wechk"
        Me.sprSeek2_분류별.Columns.Get(12).Tag = "wechk"
        Me.sprSeek2_분류별.Columns.Get(13).Label = "etc1"
        Me.sprSeek2_분류별.Columns.Get(13).Tag = "etc1"
        Me.sprSeek2_분류별.Columns.Get(14).Label = "etc2"
        Me.sprSeek2_분류별.Columns.Get(14).Tag = "etc2"
        Me.sprSeek2_분류별.Columns.Get(15).Label = "etc3"
        Me.sprSeek2_분류별.Columns.Get(15).Tag = "etc3"
        Me.sprSeek2_분류별.Columns.Get(16).CellType = TextCellType25
        Me.sprSeek2_분류별.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(16).Label = "etc4"
        Me.sprSeek2_분류별.Columns.Get(16).Locked = True
        Me.sprSeek2_분류별.Columns.Get(16).Tag = "etc4"
        Me.sprSeek2_분류별.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(17).Label = "분류"
        Me.sprSeek2_분류별.Columns.Get(17).Tag = "class"
        Me.sprSeek2_분류별.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(17).Width = 72.0!
        Me.sprSeek2_분류별.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(18).Label = "lclass"
        Me.sprSeek2_분류별.Columns.Get(18).Tag = "lclass"
        Me.sprSeek2_분류별.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(18).Width = 49.0!
        Me.sprSeek2_분류별.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(19).Label = "mclass"
        Me.sprSeek2_분류별.Columns.Get(19).Tag = "mclass"
        Me.sprSeek2_분류별.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(19).Width = 49.0!
        Me.sprSeek2_분류별.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(20).Label = "sclass"
        Me.sprSeek2_분류별.Columns.Get(20).Tag = "sclass"
        Me.sprSeek2_분류별.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(20).Width = 225.0!
        Me.sprSeek2_분류별.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.FilterBarHeaderStyle.Locked = False
        Me.sprSeek2_분류별.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_분류별.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek2_분류별.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek2_분류별.Protect = True
        Me.sprSeek2_분류별.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek2_분류별.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek2_분류별.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek2_분류별.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.SheetCornerStyle.Locked = False
        Me.sprSeek2_분류별.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_분류별.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSeek2_Sheet1
        '
        Me.sprSeek2_Sheet1.Reset()
        Me.sprSeek2_Sheet1.SheetName = "상병별"
        Me.sprSeek2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek2_Sheet1.ColumnCount = 4
        Me.sprSeek2_Sheet1.RowCount = 1
        Me.sprSeek2_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSeek2_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek2_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSeek2_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSeek2_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "과목"
        Me.sprSeek2_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "영문명칭"
        Me.sprSeek2_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.Columns.Get(0).CellType = TextCellType26
        Me.sprSeek2_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSeek2_Sheet1.Columns.Get(0).Locked = True
        Me.sprSeek2_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprSeek2_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet1.Columns.Get(0).Width = 55.0!
        Me.sprSeek2_Sheet1.Columns.Get(1).CellType = TextCellType27
        Me.sprSeek2_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSeek2_Sheet1.Columns.Get(1).Locked = True
        Me.sprSeek2_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprSeek2_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet1.Columns.Get(1).Width = 240.0!
        Me.sprSeek2_Sheet1.Columns.Get(2).CellType = TextCellType28
        Me.sprSeek2_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet1.Columns.Get(2).Label = "과목"
        Me.sprSeek2_Sheet1.Columns.Get(2).Locked = True
        Me.sprSeek2_Sheet1.Columns.Get(2).Tag = "과목"
        Me.sprSeek2_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet1.Columns.Get(2).Width = 35.0!
        Me.sprSeek2_Sheet1.Columns.Get(3).CellType = TextCellType29
        Me.sprSeek2_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet1.Columns.Get(3).Label = "영문명칭"
        Me.sprSeek2_Sheet1.Columns.Get(3).Locked = True
        Me.sprSeek2_Sheet1.Columns.Get(3).Tag = "영문명칭"
        Me.sprSeek2_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet1.Columns.Get(3).Width = 240.0!
        Me.sprSeek2_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek2_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek2_Sheet1.Protect = True
        Me.sprSeek2_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek2_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek2_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek2_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSeek2_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprSeek2_Sheet2
        '
        Me.sprSeek2_Sheet2.Reset()
        Me.sprSeek2_Sheet2.SheetName = "묶음별"
        Me.sprSeek2_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek2_Sheet2.ColumnCount = 22
        Me.sprSeek2_Sheet2.RowCount = 1
        Me.sprSeek2_Sheet2.RowHeader.ColumnCount = 0
        Me.sprSeek2_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek2_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "묶음내용"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "가"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = "가감"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "G"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "침"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 6).Value = "혈1"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 7).Value = "혈2"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 8).Value = "혈3"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 9).Value = "예"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 10).Value = "일투"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 11).Value = "D"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 12).Value = "총"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 13).Value = "용법"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 14).Value = "구분"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 15).Value = "부서"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 16).Value = "1회용량"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 17).Value = "최소투여간격"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 18).Value = "1일최대사용량"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 19).Value = "참고사항"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 20).Value = "총투고정"
        Me.sprSeek2_Sheet2.ColumnHeader.Cells.Get(0, 21).Value = "jGubun"
        Me.sprSeek2_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.Columns.Get(0).CellType = TextCellType30
        Me.sprSeek2_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(0).Label = "코드"
        Me.sprSeek2_Sheet2.Columns.Get(0).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(0).Tag = "코드"
        Me.sprSeek2_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(1).CellType = TextCellType31
        Me.sprSeek2_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(1).Label = "묶음내용"
        Me.sprSeek2_Sheet2.Columns.Get(1).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(1).Tag = "묶음내용"
        Me.sprSeek2_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(1).Width = 150.0!
        Me.sprSeek2_Sheet2.Columns.Get(2).CellType = TextCellType32
        Me.sprSeek2_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(2).Label = "가"
        Me.sprSeek2_Sheet2.Columns.Get(2).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(2).Tag = "가"
        Me.sprSeek2_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(2).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(3).CellType = TextCellType33
        Me.sprSeek2_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(3).Label = "가감"
        Me.sprSeek2_Sheet2.Columns.Get(3).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(3).Tag = "가감"
        Me.sprSeek2_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(3).Width = 30.0!
        Me.sprSeek2_Sheet2.Columns.Get(4).CellType = TextCellType34
        Me.sprSeek2_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(4).Label = "G"
        Me.sprSeek2_Sheet2.Columns.Get(4).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(4).Tag = "G"
        Me.sprSeek2_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(4).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(5).CellType = TextCellType35
        Me.sprSeek2_Sheet2.Columns.Get(5).Label = "침"
        Me.sprSeek2_Sheet2.Columns.Get(5).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(5).Tag = "침"
        Me.sprSeek2_Sheet2.Columns.Get(5).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(6).CellType = TextCellType36
        Me.sprSeek2_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(6).Label = "혈1"
        Me.sprSeek2_Sheet2.Columns.Get(6).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(6).Tag = "혈1"
        Me.sprSeek2_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(6).Width = 25.0!
        Me.sprSeek2_Sheet2.Columns.Get(7).CellType = TextCellType37
        Me.sprSeek2_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(7).Label = "혈2"
        Me.sprSeek2_Sheet2.Columns.Get(7).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(7).Tag = "혈2"
        Me.sprSeek2_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(7).Width = 25.0!
        Me.sprSeek2_Sheet2.Columns.Get(8).CellType = TextCellType38
        Me.sprSeek2_Sheet2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(8).Label = "혈3"
        Me.sprSeek2_Sheet2.Columns.Get(8).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(8).Tag = "혈3"
        Me.sprSeek2_Sheet2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(8).Width = 25.0!
        Me.sprSeek2_Sheet2.Columns.Get(9).CellType = TextCellType39
        Me.sprSeek2_Sheet2.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(9).Label = "예"
        Me.sprSeek2_Sheet2.Columns.Get(9).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(9).Tag = "예"
        Me.sprSeek2_Sheet2.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(9).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(10).CellType = TextCellType40
        Me.sprSeek2_Sheet2.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSeek2_Sheet2.Columns.Get(10).Label = "일투"
        Me.sprSeek2_Sheet2.Columns.Get(10).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(10).Tag = "일투"
        Me.sprSeek2_Sheet2.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(10).Width = 45.0!
        Me.sprSeek2_Sheet2.Columns.Get(11).CellType = TextCellType41
        Me.sprSeek2_Sheet2.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSeek2_Sheet2.Columns.Get(11).Label = "D"
        Me.sprSeek2_Sheet2.Columns.Get(11).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(11).Tag = "D"
        Me.sprSeek2_Sheet2.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(11).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(12).CellType = TextCellType42
        Me.sprSeek2_Sheet2.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSeek2_Sheet2.Columns.Get(12).Label = "총"
        Me.sprSeek2_Sheet2.Columns.Get(12).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(12).Tag = "총"
        Me.sprSeek2_Sheet2.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(12).Width = 20.0!
        Me.sprSeek2_Sheet2.Columns.Get(13).CellType = TextCellType43
        Me.sprSeek2_Sheet2.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(13).Label = "용법"
        Me.sprSeek2_Sheet2.Columns.Get(13).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(13).Tag = "용법"
        Me.sprSeek2_Sheet2.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(14).CellType = TextCellType44
        Me.sprSeek2_Sheet2.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(14).Label = "구분"
        Me.sprSeek2_Sheet2.Columns.Get(14).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(14).Tag = "구분"
        Me.sprSeek2_Sheet2.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(15).CellType = TextCellType45
        Me.sprSeek2_Sheet2.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(15).Label = "부서"
        Me.sprSeek2_Sheet2.Columns.Get(15).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(15).Tag = "부서"
        Me.sprSeek2_Sheet2.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(16).CellType = TextCellType46
        Me.sprSeek2_Sheet2.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(16).Label = "1회용량"
        Me.sprSeek2_Sheet2.Columns.Get(16).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(16).Tag = "1회용량"
        Me.sprSeek2_Sheet2.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(17).CellType = TextCellType47
        Me.sprSeek2_Sheet2.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(17).Label = "최소투여간격"
        Me.sprSeek2_Sheet2.Columns.Get(17).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(17).Tag = "최소투여간격"
        Me.sprSeek2_Sheet2.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(17).Width = 79.0!
        Me.sprSeek2_Sheet2.Columns.Get(18).CellType = TextCellType48
        Me.sprSeek2_Sheet2.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(18).Label = "1일최대사용량"
        Me.sprSeek2_Sheet2.Columns.Get(18).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(18).Tag = "1일최대사용량"
        Me.sprSeek2_Sheet2.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(18).Width = 88.0!
        Me.sprSeek2_Sheet2.Columns.Get(19).CellType = TextCellType49
        Me.sprSeek2_Sheet2.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_Sheet2.Columns.Get(19).Label = "참고사항"
        Me.sprSeek2_Sheet2.Columns.Get(19).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(19).Tag = "참고사항"
        Me.sprSeek2_Sheet2.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(19).Width = 138.0!
        Me.sprSeek2_Sheet2.Columns.Get(20).CellType = TextCellType50
        Me.sprSeek2_Sheet2.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(20).Label = "총투고정"
        Me.sprSeek2_Sheet2.Columns.Get(20).Tag = "총투고정"
        Me.sprSeek2_Sheet2.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(21).CellType = TextCellType51
        Me.sprSeek2_Sheet2.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_Sheet2.Columns.Get(21).Label = "jGubun"
        Me.sprSeek2_Sheet2.Columns.Get(21).Locked = True
        Me.sprSeek2_Sheet2.Columns.Get(21).Tag = "jGubun"
        Me.sprSeek2_Sheet2.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek2_Sheet2.OperationMode = FarPoint.Win.Spread.OperationMode.ExtendedSelect
        Me.sprSeek2_Sheet2.Protect = True
        Me.sprSeek2_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek2_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprSeek2_Sheet2.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprSeek2_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_Sheet2.SheetCornerStyle.Locked = False
        Me.sprSeek2_Sheet2.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek2_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctmsSeek2Sk
        '
        Me.ctmsSeek2Sk.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.진료실상병으로저장, Me.진료실상병삭제})
        Me.ctmsSeek2Sk.Name = "ctmsSeek2Sk"
        Me.ctmsSeek2Sk.Size = New System.Drawing.Size(191, 48)
        '
        '진료실상병으로저장
        '
        Me.진료실상병으로저장.Name = "진료실상병으로저장"
        Me.진료실상병으로저장.Size = New System.Drawing.Size(190, 22)
        Me.진료실상병으로저장.Text = "진료실 상병으로 저장"
        '
        '진료실상병삭제
        '
        Me.진료실상병삭제.Name = "진료실상병삭제"
        Me.진료실상병삭제.Size = New System.Drawing.Size(190, 22)
        Me.진료실상병삭제.Text = "진료실 상병 삭제"
        '
        'ctmsSeek1Mc
        '
        Me.ctmsSeek1Mc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.진료실묶음으로저장, Me.진료실묶음삭제, Me.묶음색상설정전체ToolStripMenuItem, Me.묶음색상설정아이디별ToolStripMenuItem})
        Me.ctmsSeek1Mc.Name = "ctmsSeek2Sk"
        Me.ctmsSeek1Mc.Size = New System.Drawing.Size(211, 92)
        '
        '진료실묶음으로저장
        '
        Me.진료실묶음으로저장.Name = "진료실묶음으로저장"
        Me.진료실묶음으로저장.Size = New System.Drawing.Size(210, 22)
        Me.진료실묶음으로저장.Text = "진료실 묶음으로 저장"
        '
        '진료실묶음삭제
        '
        Me.진료실묶음삭제.Name = "진료실묶음삭제"
        Me.진료실묶음삭제.Size = New System.Drawing.Size(210, 22)
        Me.진료실묶음삭제.Text = "진료실 묶음 삭제"
        '
        '묶음색상설정전체ToolStripMenuItem
        '
        Me.묶음색상설정전체ToolStripMenuItem.Name = "묶음색상설정전체ToolStripMenuItem"
        Me.묶음색상설정전체ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.묶음색상설정전체ToolStripMenuItem.Text = "묶음 색상 설정(전체)"
        '
        '묶음색상설정아이디별ToolStripMenuItem
        '
        Me.묶음색상설정아이디별ToolStripMenuItem.Name = "묶음색상설정아이디별ToolStripMenuItem"
        Me.묶음색상설정아이디별ToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.묶음색상설정아이디별ToolStripMenuItem.Text = "묶음 색상 설정(아이디별)"
        '
        'ctmsSeek2McBlocked
        '
        Me.ctmsSeek2McBlocked.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.묶음블럭추가})
        Me.ctmsSeek2McBlocked.Name = "ctmsSeek2Sk"
        Me.ctmsSeek2McBlocked.Size = New System.Drawing.Size(155, 26)
        '
        '묶음블럭추가
        '
        Me.묶음블럭추가.Name = "묶음블럭추가"
        Me.묶음블럭추가.Size = New System.Drawing.Size(154, 22)
        Me.묶음블럭추가.Text = "묶음 블럭 추가"
        '
        'popMc
        '
        Me.popMc.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bBtn진료실묶음저장), New DevExpress.XtraBars.LinkPersistInfo(Me.bBtn진료실묶음삭제), New DevExpress.XtraBars.LinkPersistInfo(Me.bEdit묶음색상전체), New DevExpress.XtraBars.LinkPersistInfo(Me.bEdit묶음색상ID)})
        Me.popMc.Manager = Me.BarManager1
        Me.popMc.Name = "popMc"
        '
        'bBtn진료실묶음저장
        '
        Me.bBtn진료실묶음저장.Caption = "진료실 묶음으로 저장"
        Me.bBtn진료실묶음저장.Id = 0
        Me.bBtn진료실묶음저장.Name = "bBtn진료실묶음저장"
        '
        'bBtn진료실묶음삭제
        '
        Me.bBtn진료실묶음삭제.Caption = "진료실 묶음 삭제"
        Me.bBtn진료실묶음삭제.Id = 1
        Me.bBtn진료실묶음삭제.Name = "bBtn진료실묶음삭제"
        '
        'bEdit묶음색상전체
        '
        Me.bEdit묶음색상전체.Caption = "묶음 색상 설정(전체)"
        Me.bEdit묶음색상전체.Edit = Me.RepositoryItemColorEdit1
        Me.bEdit묶음색상전체.Id = 2
        Me.bEdit묶음색상전체.Name = "bEdit묶음색상전체"
        '
        'RepositoryItemColorEdit1
        '
        Me.RepositoryItemColorEdit1.AutoHeight = False
        Me.RepositoryItemColorEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit1.Name = "RepositoryItemColorEdit1"
        '
        'bEdit묶음색상ID
        '
        Me.bEdit묶음색상ID.Caption = "묶음 색상 설정(ID)"
        Me.bEdit묶음색상ID.Edit = Me.RepositoryItemColorEdit2
        Me.bEdit묶음색상ID.Id = 3
        Me.bEdit묶음색상ID.Name = "bEdit묶음색상ID"
        '
        'RepositoryItemColorEdit2
        '
        Me.RepositoryItemColorEdit2.AutoHeight = False
        Me.RepositoryItemColorEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemColorEdit2.Name = "RepositoryItemColorEdit2"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.bBtn진료실묶음저장, Me.bBtn진료실묶음삭제, Me.bEdit묶음색상전체, Me.bEdit묶음색상ID})
        Me.BarManager1.MaxItemId = 4
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemColorEdit1, Me.RepositoryItemColorEdit2})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(352, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 664)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(352, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 664)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(352, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 664)
        '
        'frmCodeSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 664)
        Me.Controls.Add(Me.sprSeek2)
        Me.Controls.Add(Me.pnlSeek2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.Name = "frmCodeSearch"
        Me.Text = "Form1"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprSeek1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek1_분류별, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek1_상병별, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek1_묶음별, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeek1.ResumeLayout(False)
        CType(Me.tvwCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeek2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlSeek2AndOr.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sprSeek2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek2_분류별, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek2_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek2_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsSeek2Sk.ResumeLayout(False)
        Me.ctmsSeek1Mc.ResumeLayout(False)
        Me.ctmsSeek2McBlocked.ResumeLayout(False)
        CType(Me.popMc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemColorEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
