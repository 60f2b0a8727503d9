Namespace CodeSearch
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UserSkCodeSearch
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
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer3 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType3 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin2 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim EnhancedColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer4 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarEnhanced")
        Dim FilterBarCellType4 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer25 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim EnhancedRowHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim StatusBarSkin2 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.opt진료상병 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.opt전체상병 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Detail = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Engmyung = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sprSeek1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek1_분류별 = New FarPoint.Win.Spread.SheetView()
        Me.tvwCode = New DevComponents.AdvTree.AdvTree()
        Me.Node1 = New DevComponents.AdvTree.Node()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.sprSeek2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek2_분류별 = New FarPoint.Win.Spread.SheetView()
        Me.pnlSeek2 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtSeek2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.pnlSeek2AndOr = New System.Windows.Forms.Panel()
        Me.txtSeek2_2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnAndOR = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbSeek2 = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ctmsSeek2Sk = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.진료실상병으로저장 = New System.Windows.Forms.ToolStripMenuItem()
        Me.진료실상병삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlTop.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSeek1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek1_분류별, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tvwCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek2_분류별, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSeek2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSeek2AndOr.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ctmsSeek2Sk.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.opt진료상병)
        Me.pnlTop.Controls.Add(Me.opt전체상병)
        Me.pnlTop.Controls.Add(Me.chk_Detail)
        Me.pnlTop.Controls.Add(Me.chk_Engmyung)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(398, 25)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 20
        '
        'opt진료상병
        '
        Me.opt진료상병.AutoSize = True
        '
        '
        '
        Me.opt진료상병.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt진료상병.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt진료상병.Location = New System.Drawing.Point(79, 4)
        Me.opt진료상병.Name = "opt진료상병"
        Me.opt진료상병.Size = New System.Drawing.Size(88, 18)
        Me.opt진료상병.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt진료상병.TabIndex = 3
        Me.opt진료상병.Text = "진료실상병"
        '
        'opt전체상병
        '
        Me.opt전체상병.AutoSize = True
        '
        '
        '
        Me.opt전체상병.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.opt전체상병.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.opt전체상병.Checked = True
        Me.opt전체상병.CheckState = System.Windows.Forms.CheckState.Checked
        Me.opt전체상병.CheckValue = "Y"
        Me.opt전체상병.Location = New System.Drawing.Point(5, 4)
        Me.opt전체상병.Name = "opt전체상병"
        Me.opt전체상병.Size = New System.Drawing.Size(76, 18)
        Me.opt전체상병.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.opt전체상병.TabIndex = 3
        Me.opt전체상병.Text = "전체상병"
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
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.sprSeek1)
        Me.PanelEx1.Controls.Add(Me.tvwCode)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 25)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(398, 255)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 24
        '
        'sprSeek1
        '
        Me.sprSeek1.AccessibleDescription = "sprSeek1, 분류별, Row 0, Column 0, "
        Me.sprSeek1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek1.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        Me.sprSeek1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek1.HorizontalScrollBar.Name = ""
        Me.sprSeek1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprSeek1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSeek1.Location = New System.Drawing.Point(131, 0)
        Me.sprSeek1.Name = "sprSeek1"
        NamedStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Font = Nothing
        EnhancedColumnHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer1.Name = Nothing
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer1.VerticalAlignment = Nothing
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
        EnhancedColumnHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Font = Nothing
        EnhancedColumnHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer3.Name = Nothing
        EnhancedColumnHeaderRenderer3.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer3.VerticalAlignment = Nothing
        NamedStyle3.Renderer = EnhancedColumnHeaderRenderer3
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = Nothing
        NamedStyle4.Renderer = EnhancedRowHeaderRenderer1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.Renderer = EnhancedCornerRenderer1
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.SystemColors.Window
        NamedStyle6.CellType = GeneralCellType1
        NamedStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle6.Renderer = GeneralCellType1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek1_분류별})
        Me.sprSeek1.Size = New System.Drawing.Size(267, 255)
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer8.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.Font = Nothing
        EnhancedColumnHeaderRenderer8.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer8.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer8.Name = Nothing
        EnhancedColumnHeaderRenderer8.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer8.VerticalAlignment = Nothing
        NamedStyle7.Renderer = EnhancedColumnHeaderRenderer8
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle7
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer9.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer9.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer9.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer9.Font = Nothing
        EnhancedColumnHeaderRenderer9.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer9.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer9.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer9.Name = Nothing
        EnhancedColumnHeaderRenderer9.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer9.VerticalAlignment = Nothing
        NamedStyle8.Renderer = EnhancedColumnHeaderRenderer9
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle8
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.Renderer = EnhancedCornerRenderer3
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.CornerDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.SystemColors.Window
        NamedStyle10.CellType = GeneralCellType3
        NamedStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle10.Renderer = GeneralCellType3
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle10.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.DefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType3.FormatString = ""
        NamedStyle11.CellType = FilterBarCellType3
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.Renderer = FilterBarCellType3
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle11.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.FilterBarDefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Font = Nothing
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Name = Nothing
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer3.VerticalAlignment = Nothing
        NamedStyle12.Renderer = EnhancedRowHeaderRenderer3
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
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.Font = Nothing
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer4.Name = Nothing
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer4.VerticalAlignment = Nothing
        NamedStyle13.Renderer = EnhancedRowHeaderRenderer4
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle13
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer4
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
        Me.sprSeek1.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        '
        'sprSeek1_분류별
        '
        Me.sprSeek1_분류별.Reset()
        Me.sprSeek1_분류별.SheetName = "상병별"
        Me.sprSeek1_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek1_분류별.ColumnCount = 5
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
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 0).Value = "분류명칭"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 1).Value = "항"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 2).Value = "목"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 3).Value = "시작"
        Me.sprSeek1_분류별.ColumnHeader.Cells.Get(0, 4).Value = "종료"
        Me.sprSeek1_분류별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek1_분류별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek1_분류별.Columns.Get(0).CellType = TextCellType13
        Me.sprSeek1_분류별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(0).Label = "분류명칭"
        Me.sprSeek1_분류별.Columns.Get(0).Locked = True
        Me.sprSeek1_분류별.Columns.Get(0).Tag = "분류명칭"
        Me.sprSeek1_분류별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(0).Width = 205.0!
        Me.sprSeek1_분류별.Columns.Get(1).CellType = TextCellType14
        Me.sprSeek1_분류별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(1).Label = "항"
        Me.sprSeek1_분류별.Columns.Get(1).Locked = True
        Me.sprSeek1_분류별.Columns.Get(1).Tag = "항"
        Me.sprSeek1_분류별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(1).Width = 41.0!
        Me.sprSeek1_분류별.Columns.Get(2).CellType = TextCellType15
        Me.sprSeek1_분류별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(2).Label = "목"
        Me.sprSeek1_분류별.Columns.Get(2).Locked = True
        Me.sprSeek1_분류별.Columns.Get(2).Tag = "목"
        Me.sprSeek1_분류별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(2).Width = 41.0!
        Me.sprSeek1_분류별.Columns.Get(3).CellType = TextCellType16
        Me.sprSeek1_분류별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(3).Label = "시작"
        Me.sprSeek1_분류별.Columns.Get(3).Locked = True
        Me.sprSeek1_분류별.Columns.Get(3).Tag = "시작"
        Me.sprSeek1_분류별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek1_분류별.Columns.Get(4).CellType = TextCellType1
        Me.sprSeek1_분류별.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek1_분류별.Columns.Get(4).Label = "종료"
        Me.sprSeek1_분류별.Columns.Get(4).Locked = True
        Me.sprSeek1_분류별.Columns.Get(4).Tag = "종료"
        Me.sprSeek1_분류별.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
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
        'tvwCode
        '
        Me.tvwCode.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.tvwCode.BackColor = System.Drawing.SystemColors.Window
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
        'sprSeek2
        '
        Me.sprSeek2.AccessibleDescription = "sprSeek2, 묶음별, Row 0, Column 0, "
        Me.sprSeek2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek2.FocusRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(1)
        Me.sprSeek2.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek2.HorizontalScrollBar.Name = ""
        Me.sprSeek2.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.sprSeek2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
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
        EnhancedColumnHeaderRenderer5.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer5.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer5.Name = Nothing
        EnhancedColumnHeaderRenderer5.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer5.VerticalAlignment = Nothing
        NamedStyle14.Renderer = EnhancedColumnHeaderRenderer5
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        FilterBarCellType2.FormatString = ""
        NamedStyle15.CellType = FilterBarCellType2
        NamedStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle15.Renderer = FilterBarCellType2
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer6.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.Font = Nothing
        EnhancedColumnHeaderRenderer6.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer6.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer6.Name = Nothing
        EnhancedColumnHeaderRenderer6.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer6.VerticalAlignment = Nothing
        NamedStyle16.Renderer = EnhancedColumnHeaderRenderer6
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Font = Nothing
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Name = Nothing
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer2.VerticalAlignment = Nothing
        NamedStyle17.Renderer = EnhancedRowHeaderRenderer2
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle18.Renderer = EnhancedCornerRenderer2
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle19.BackColor = System.Drawing.SystemColors.Window
        NamedStyle19.CellType = GeneralCellType2
        NamedStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle19.Renderer = GeneralCellType2
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek2_분류별})
        Me.sprSeek2.Size = New System.Drawing.Size(398, 387)
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Font = Nothing
        EnhancedColumnHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer2.Name = Nothing
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer2.VerticalAlignment = Nothing
        NamedStyle20.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnFooterDefaultStyle = NamedStyle20
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        EnhancedColumnHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Font = Nothing
        EnhancedColumnHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.HorizontalAlignment = Nothing
        EnhancedColumnHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        EnhancedColumnHeaderRenderer4.Name = Nothing
        EnhancedColumnHeaderRenderer4.TextRotationAngle = 0R
        EnhancedColumnHeaderRenderer4.VerticalAlignment = Nothing
        NamedStyle21.Renderer = EnhancedColumnHeaderRenderer4
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.ColumnHeaderDefaultStyle = NamedStyle21
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle22.Renderer = EnhancedCornerRenderer4
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        SpreadSkin2.CornerDefaultStyle = NamedStyle22
        NamedStyle23.BackColor = System.Drawing.SystemColors.Window
        NamedStyle23.CellType = GeneralCellType4
        NamedStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle23.Renderer = GeneralCellType4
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
        EnhancedRowHeaderRenderer25.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer25.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer25.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer25.Font = Nothing
        EnhancedRowHeaderRenderer25.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer25.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer25.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer25.Name = Nothing
        EnhancedRowHeaderRenderer25.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer25.VerticalAlignment = Nothing
        NamedStyle25.Renderer = EnhancedRowHeaderRenderer25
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
        EnhancedRowHeaderRenderer13.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer13.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer13.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer13.Font = Nothing
        EnhancedRowHeaderRenderer13.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer13.HorizontalAlignment = Nothing
        EnhancedRowHeaderRenderer13.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer13.Name = Nothing
        EnhancedRowHeaderRenderer13.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer13.VerticalAlignment = Nothing
        NamedStyle26.Renderer = EnhancedRowHeaderRenderer13
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle26.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin2.RowHeaderDefaultStyle = NamedStyle26
        SpreadSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer2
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
        Me.sprSeek2.TabIndex = 28
        Me.sprSeek2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprSeek2.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        '
        'sprSeek2_분류별
        '
        Me.sprSeek2_분류별.Reset()
        Me.sprSeek2_분류별.SheetName = "상병별"
        Me.sprSeek2_분류별.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSeek2_분류별.ColumnCount = 4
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
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 2).Value = "과목"
        Me.sprSeek2_분류별.ColumnHeader.Cells.Get(0, 3).Value = "영문명칭"
        Me.sprSeek2_분류별.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek2_분류별.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSeek2_분류별.Columns.Get(0).CellType = TextCellType5
        Me.sprSeek2_분류별.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(0).Label = "코드"
        Me.sprSeek2_분류별.Columns.Get(0).Locked = True
        Me.sprSeek2_분류별.Columns.Get(0).Tag = "코드"
        Me.sprSeek2_분류별.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(0).Width = 55.0!
        Me.sprSeek2_분류별.Columns.Get(1).CellType = TextCellType7
        Me.sprSeek2_분류별.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(1).Label = "명칭"
        Me.sprSeek2_분류별.Columns.Get(1).Locked = True
        Me.sprSeek2_분류별.Columns.Get(1).Tag = "명칭"
        Me.sprSeek2_분류별.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(1).Width = 240.0!
        Me.sprSeek2_분류별.Columns.Get(2).CellType = TextCellType3
        Me.sprSeek2_분류별.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(2).Label = "과목"
        Me.sprSeek2_분류별.Columns.Get(2).Locked = True
        Me.sprSeek2_분류별.Columns.Get(2).Tag = "과목"
        Me.sprSeek2_분류별.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(2).Width = 35.0!
        Me.sprSeek2_분류별.Columns.Get(3).CellType = TextCellType4
        Me.sprSeek2_분류별.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek2_분류별.Columns.Get(3).Label = "영문명칭"
        Me.sprSeek2_분류별.Columns.Get(3).Locked = True
        Me.sprSeek2_분류별.Columns.Get(3).Tag = "영문명칭"
        Me.sprSeek2_분류별.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek2_분류별.Columns.Get(3).Width = 240.0!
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
        Me.pnlSeek2.Size = New System.Drawing.Size(398, 29)
        Me.pnlSeek2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlSeek2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlSeek2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlSeek2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlSeek2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlSeek2.Style.GradientAngle = 90
        Me.pnlSeek2.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtSeek2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(87, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(161, 29)
        Me.Panel3.TabIndex = 2
        '
        'txtSeek2
        '
        Me.txtSeek2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSeek2.Border.Class = "TextBoxBorder"
        Me.txtSeek2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeek2.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSeek2.Location = New System.Drawing.Point(3, 4)
        Me.txtSeek2.Name = "txtSeek2"
        Me.txtSeek2.PreventEnterBeep = True
        Me.txtSeek2.Size = New System.Drawing.Size(155, 21)
        Me.txtSeek2.TabIndex = 1
        '
        'pnlSeek2AndOr
        '
        Me.pnlSeek2AndOr.Controls.Add(Me.txtSeek2_2)
        Me.pnlSeek2AndOr.Controls.Add(Me.btnAndOR)
        Me.pnlSeek2AndOr.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSeek2AndOr.Location = New System.Drawing.Point(248, 0)
        Me.pnlSeek2AndOr.Name = "pnlSeek2AndOr"
        Me.pnlSeek2AndOr.Size = New System.Drawing.Size(150, 29)
        Me.pnlSeek2AndOr.TabIndex = 2
        '
        'txtSeek2_2
        '
        Me.txtSeek2_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.btnAndOR.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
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
        'UserSkCodeSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sprSeek2)
        Me.Controls.Add(Me.pnlSeek2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "UserSkCodeSearch"
        Me.Size = New System.Drawing.Size(398, 696)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprSeek1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek1_분류별, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tvwCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek2_분류별, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSeek2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlSeek2AndOr.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ctmsSeek2Sk.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents opt진료상병 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents opt전체상병 As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents chk_Detail As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents chk_Engmyung As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sprSeek1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSeek1_분류별 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tvwCode As DevComponents.AdvTree.AdvTree
    Friend WithEvents Node1 As DevComponents.AdvTree.Node
    Friend WithEvents NodeConnector2 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents sprSeek2 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSeek2_분류별 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlSeek2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents txtSeek2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents pnlSeek2AndOr As Panel
    Public WithEvents txtSeek2_2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btnAndOR As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmbSeek2 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ctmsSeek2Sk As ContextMenuStrip
    Friend WithEvents 진료실상병으로저장 As ToolStripMenuItem
    Friend WithEvents 진료실상병삭제 As ToolStripMenuItem
End Class
End Namespace
