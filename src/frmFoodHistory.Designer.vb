Partial Class frmFoodHistory
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer4 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color941636324338991396155", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1185636324338991406156", "DataAreaDefault")
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx1321636324338991406156")
        Dim ComplexBorder1 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1391636324338991406156")
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1424636324338991406156")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CheckBox2338636324338991656170")
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodHistory))
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2419636324338991656170")
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2500636324338991656170")
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2708636324338991666170")
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx2746636324338991666170")
        Dim ComplexBorder2 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle)), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CheckBox3682636324338991676171")
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3715636324338991676171")
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3763636324338991676171")
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3844636324338991676171")
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static4064636324338991686172")
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx38636324338991686172")
        Dim NamedStyle17 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636324338991696172")
        Dim NamedStyle18 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1055636324338991696172")
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1136636324338991696172")
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle20 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1356636324338991706173")
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle21 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2374636324338991706173")
        Dim NamedStyle22 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2422636324338991716173")
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle23 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2503636324338991716173")
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle24 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2536636324338991716173")
        Dim NamedStyle25 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2584636324338991716173")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle26 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2723636324338991716173")
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3741636324338991726174")
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3777636324338991726174")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3835636324338991736174")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle30 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3912636324338991736174")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim InputMap1 As FarPoint.Win.Spread.InputMap
        Dim InputMap2 As FarPoint.Win.Spread.InputMap
        Dim InputMap3 As FarPoint.Win.Spread.InputMap
        Dim InputMap4 As FarPoint.Win.Spread.InputMap
        Dim InputMap5 As FarPoint.Win.Spread.InputMap
        Dim InputMap6 As FarPoint.Win.Spread.InputMap
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Me.pnlFoodHistory = New DevComponents.DotNetBar.PanelEx()
        Me.sprFoodHistory = New FarPoint.Win.Spread.FpSpread()
        Me.sprFoodHistory_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprFoodHistory_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.panSelect = New DevComponents.DotNetBar.PanelEx()
        Me.chkDispCode = New DevExpress.XtraEditors.CheckEdit()
        Me.lblInfo = New DevComponents.DotNetBar.LabelX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExcel = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPrint = New DevComponents.DotNetBar.ButtonX()
        Me.cmdFind = New DevComponents.DotNetBar.ButtonX()
        Me.dtpSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dtpEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX = New DevComponents.DotNetBar.LabelX()
        Me.cmdTime = New DevComponents.DotNetBar.ButtonX()
        InputMap1 = New FarPoint.Win.Spread.InputMap()
        InputMap2 = New FarPoint.Win.Spread.InputMap()
        InputMap3 = New FarPoint.Win.Spread.InputMap()
        InputMap4 = New FarPoint.Win.Spread.InputMap()
        InputMap5 = New FarPoint.Win.Spread.InputMap()
        InputMap6 = New FarPoint.Win.Spread.InputMap()
        Me.pnlFoodHistory.SuspendLayout()
        CType(Me.sprFoodHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFoodHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFoodHistory_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSelect.SuspendLayout()
        CType(Me.chkDispCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlFoodHistory
        '
        Me.pnlFoodHistory.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlFoodHistory.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.pnlFoodHistory.Controls.Add(Me.sprFoodHistory)
        Me.pnlFoodHistory.Controls.Add(Me.panSelect)
        Me.pnlFoodHistory.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlFoodHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFoodHistory.Location = New System.Drawing.Point(0, 0)
        Me.pnlFoodHistory.Name = "pnlFoodHistory"
        Me.pnlFoodHistory.Size = New System.Drawing.Size(1487, 761)
        Me.pnlFoodHistory.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlFoodHistory.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlFoodHistory.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlFoodHistory.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlFoodHistory.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlFoodHistory.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlFoodHistory.Style.GradientAngle = 90
        Me.pnlFoodHistory.TabIndex = 0
        Me.pnlFoodHistory.Text = "PanelEx1"
        '
        'sprFoodHistory
        '
        Me.sprFoodHistory.AccessibleDescription = "sprFoodHistory, 과거력, Row 0, Column 0"
        Me.sprFoodHistory.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprFoodHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprFoodHistory.EditModeReplace = True
        Me.sprFoodHistory.FocusRenderer = EnhancedFocusIndicatorRenderer4
        Me.sprFoodHistory.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprFoodHistory.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprFoodHistory.HorizontalScrollBar.Name = ""
        Me.sprFoodHistory.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprFoodHistory.Location = New System.Drawing.Point(0, 41)
        Me.sprFoodHistory.Name = "sprFoodHistory"
        NamedStyle1.BackColor = System.Drawing.Color.Empty
        NamedStyle1.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle1.ForeColor = System.Drawing.Color.Empty
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle2.BackColor = System.Drawing.Color.Empty
        TextCellType1.MaxLength = 32000
        NamedStyle2.CellType = TextCellType1
        NamedStyle2.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle2.ForeColor = System.Drawing.Color.Empty
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle2.Renderer = TextCellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        NamedStyle3.Border = ComplexBorder1
        NamedStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        NamedStyle4.Border = ComplexBorder1
        TextCellType2.Static = True
        NamedStyle4.CellType = TextCellType2
        NamedStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.Renderer = TextCellType2
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        NamedStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        CheckBoxCellType1.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        NamedStyle6.CellType = CheckBoxCellType1
        NamedStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.Renderer = CheckBoxCellType1
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType3.Static = True
        NamedStyle7.CellType = TextCellType3
        NamedStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.Renderer = TextCellType3
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType4.Static = True
        NamedStyle8.CellType = TextCellType4
        NamedStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle8.Renderer = TextCellType4
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType5.Static = True
        TextCellType5.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType5.WordWrap = True
        NamedStyle9.CellType = TextCellType5
        NamedStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle9.Renderer = TextCellType5
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle10.Border = ComplexBorder2
        NamedStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle11.Border = ComplexBorder2
        CheckBoxCellType2.Picture.True = CType(resources.GetObject("resource.True1"), System.Drawing.Image)
        NamedStyle11.CellType = CheckBoxCellType2
        NamedStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.Renderer = CheckBoxCellType2
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType6.Static = True
        NamedStyle13.CellType = TextCellType6
        NamedStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.Renderer = TextCellType6
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType7.Static = True
        NamedStyle14.CellType = TextCellType7
        NamedStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle14.Renderer = TextCellType7
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType8.Static = True
        TextCellType8.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType8.WordWrap = True
        NamedStyle15.CellType = TextCellType8
        NamedStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle15.Renderer = TextCellType8
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle16.BackColor = System.Drawing.Color.Empty
        NamedStyle16.Border = ComplexBorder2
        NamedStyle16.ForeColor = System.Drawing.Color.Empty
        NamedStyle16.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle16.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        NamedStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle17.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle17.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType9.Static = True
        NamedStyle18.CellType = TextCellType9
        NamedStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle18.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle18.Renderer = TextCellType9
        NamedStyle18.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType10.Static = True
        NamedStyle19.CellType = TextCellType10
        NamedStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle19.Renderer = TextCellType10
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType11.Static = True
        TextCellType11.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType11.WordWrap = True
        NamedStyle20.CellType = TextCellType11
        NamedStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle20.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle20.Renderer = TextCellType11
        NamedStyle20.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        NamedStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle21.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle21.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType12.Static = True
        NamedStyle22.CellType = TextCellType12
        NamedStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle22.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle22.Renderer = TextCellType12
        NamedStyle22.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType13.Static = True
        NamedStyle23.CellType = TextCellType13
        NamedStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle23.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle23.Renderer = TextCellType13
        NamedStyle23.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        NamedStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle24.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle24.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType14.Static = True
        NamedStyle25.CellType = TextCellType14
        NamedStyle25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle25.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle25.Renderer = TextCellType14
        NamedStyle25.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType15.Static = True
        TextCellType15.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType15.WordWrap = True
        NamedStyle26.CellType = TextCellType15
        NamedStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle26.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle26.Renderer = TextCellType15
        NamedStyle26.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        NamedStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        TextCellType16.Static = True
        TextCellType16.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType16.WordWrap = True
        NamedStyle28.CellType = TextCellType16
        NamedStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle28.Renderer = TextCellType16
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        TextCellType17.Static = True
        NamedStyle29.CellType = TextCellType17
        NamedStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle29.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle29.Renderer = TextCellType17
        NamedStyle29.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle30.BackColor = System.Drawing.Color.Empty
        TextCellType18.Static = True
        NamedStyle30.CellType = TextCellType18
        NamedStyle30.ForeColor = System.Drawing.Color.Empty
        NamedStyle30.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle30.Renderer = TextCellType18
        NamedStyle30.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory.RetainSelectionBlock = False
        Me.sprFoodHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprFoodHistory_Sheet1, Me.sprFoodHistory_Sheet2})
        Me.sprFoodHistory.Size = New System.Drawing.Size(1487, 720)
        Me.sprFoodHistory.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprFoodHistory.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle11, NamedStyle12, NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16, NamedStyle17, NamedStyle18, NamedStyle19, NamedStyle20, NamedStyle21, NamedStyle22, NamedStyle23, NamedStyle24, NamedStyle25, NamedStyle26, NamedStyle27, NamedStyle28, NamedStyle29, NamedStyle30})
        Me.sprFoodHistory.TabIndex = 253
        Me.sprFoodHistory.TabStripInsertTab = False
        Me.sprFoodHistory.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprFoodHistory.TextTipAppearance = TipAppearance1
        Me.sprFoodHistory.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprFoodHistory.VerticalScrollBar.Name = ""
        Me.sprFoodHistory.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap1.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.V, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.X, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Delete, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardCut)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ClipboardPasteAll)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.SelectRow)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap1.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap1)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap2.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap2.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.C, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Insert, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ClipboardCopy)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap2.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap2)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.None)
        InputMap3.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke("="c), FarPoint.Win.Spread.SpreadActions.StartEditingFormula)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Undo)
        InputMap3.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Y, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.Redo)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap3)
        InputMap4.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap4.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextRow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextColumnVisual)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfRows)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfRows)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToPreviousPageOfColumns)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToNextPageOfColumns)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToFirstColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.ExtendToLastColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToFirstCell)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.ExtendToLastCell)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.SelectColumn)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Space, CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)), FarPoint.Win.Spread.SpreadActions.SelectSheet)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap4.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap4)
        InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap5.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap5.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousRow)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextRow)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousColumnVisual)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextColumnVisual)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfRows)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfRows)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToPreviousPageOfColumns)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToNextPageOfColumns)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToFirstColumn)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ScrollToLastColumn)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToFirstCell)
        InputMap5.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.ScrollToLastCell)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap5)
        InputMap6.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap6.Parent = New FarPoint.Win.Spread.InputMap()
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousRow)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextRow)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnVisual)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnVisual)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfRows)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfRows)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Prior, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToPreviousPageOfColumns)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Next, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToNextPageOfColumns)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToFirstColumn)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToLastColumn)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Home, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToFirstCell)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.MoveToLastCell)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.CancelEditing)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.MoveToNextColumnWrap)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.MoveToPreviousColumnWrap)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ClearCell)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.DateTimeNow)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.ShowSubEditor)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        InputMap6.Parent.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Alt), FarPoint.Win.Spread.SpreadActions.ComboShowList)
        Me.sprFoodHistory.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap6)
        '
        'sprFoodHistory_Sheet1
        '
        Me.sprFoodHistory_Sheet1.Reset()
        Me.sprFoodHistory_Sheet1.SheetName = "과거력"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFoodHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFoodHistory_Sheet1.ColumnCount = 38
        Me.sprFoodHistory_Sheet1.ColumnHeader.RowCount = 2
        Me.sprFoodHistory_Sheet1.RowCount = 1
        Me.sprFoodHistory_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprFoodHistory_Sheet1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprFoodHistory_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "배식일자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "총칼로리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 8
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "아침"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 10).ColumnSpan = 8
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "점심"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 18).ColumnSpan = 8
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "저녁"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 26).ColumnSpan = 8
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "기타"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 34).ColumnSpan = 3
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 34).Value = "치료식영양관리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 35).Value = " "
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 36).Value = " "
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 37).RowSpan = 2
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(0, 37).Value = "blAuto"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "B"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "C"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "시간"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "식이"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "보호자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 8).Value = "칼로리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "메모"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "C"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "시간"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "식이"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 13).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 14).Value = "보호자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 15).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 16).Value = "칼로리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 17).Value = "메모"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 18).Value = "C"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 19).Value = "시간"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 20).Value = "식이"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 21).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 22).Value = "보호자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 23).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 24).Value = "칼로리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 25).Value = "메모"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 26).Value = "C"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 27).Value = "시간"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 28).Value = "식이"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 29).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 30).Value = "보호자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 31).Value = "코드"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 32).Value = "칼로리"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 33).Value = "메모"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 34).Value = "C"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 35).Value = "메모"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Cells.Get(1, 36).Value = "처리자"
        Me.sprFoodHistory_Sheet1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprFoodHistory_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ColumnHeader.Rows.Get(0).Height = 17.0!
        Me.sprFoodHistory_Sheet1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.sprFoodHistory_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        TextCellType19.Static = True
        Me.sprFoodHistory_Sheet1.Columns.Get(0).CellType = TextCellType19
        Me.sprFoodHistory_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprFoodHistory_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(0).Tag = "배식일자"
        Me.sprFoodHistory_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprFoodHistory_Sheet1.Columns.Get(1).Border = ComplexBorder1
        TextCellType20.Static = True
        Me.sprFoodHistory_Sheet1.Columns.Get(1).CellType = TextCellType20
        Me.sprFoodHistory_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.sprFoodHistory_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(1).Tag = "총칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(1).Width = 63.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(2).StyleName = "CheckBox2338636324338991656170"
        Me.sprFoodHistory_Sheet1.Columns.Get(2).Tag = "아침C"
        Me.sprFoodHistory_Sheet1.Columns.Get(2).Width = 21.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(3).Label = "시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(3).StyleName = "Static2419636324338991656170"
        Me.sprFoodHistory_Sheet1.Columns.Get(3).Tag = "아침시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(3).Width = 37.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(4).Label = "식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(4).StyleName = "Static2500636324338991656170"
        Me.sprFoodHistory_Sheet1.Columns.Get(4).Tag = "아침식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(4).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(5).CellType = TextCellType21
        Me.sprFoodHistory_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(5).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(5).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(5).Tag = "아침Gubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(6).Label = "보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(6).StyleName = "Static2500636324338991656170"
        Me.sprFoodHistory_Sheet1.Columns.Get(6).Tag = "아침보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(6).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(7).CellType = TextCellType21
        Me.sprFoodHistory_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(7).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(7).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(7).Tag = "아침BGubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(8).Label = "칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(8).StyleName = "Static2500636324338991656170"
        Me.sprFoodHistory_Sheet1.Columns.Get(8).Tag = "아침칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(8).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(9).Label = "메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(9).StyleName = "Static2708636324338991666170"
        Me.sprFoodHistory_Sheet1.Columns.Get(9).Tag = "아침메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(9).Width = 92.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(10).Label = "C"
        Me.sprFoodHistory_Sheet1.Columns.Get(10).StyleName = "CheckBox3682636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(10).Tag = "점심C"
        Me.sprFoodHistory_Sheet1.Columns.Get(10).Width = 21.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(11).Label = "시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(11).StyleName = "Static3763636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(11).Tag = "점심시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(11).Width = 37.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(12).Label = "식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(12).StyleName = "Static3844636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(12).Tag = "점심식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(12).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(13).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(13).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(13).Tag = "점심Gubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(14).Label = "보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(14).StyleName = "Static3844636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(14).Tag = "점심보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(14).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(15).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(15).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(15).Tag = "점심BGubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(16).Label = "칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(16).StyleName = "Static3844636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(16).Tag = "점심칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(16).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(17).Label = "메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(17).StyleName = "Static4064636324338991686172"
        Me.sprFoodHistory_Sheet1.Columns.Get(17).Tag = "점심메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(17).Width = 92.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(18).Label = "C"
        Me.sprFoodHistory_Sheet1.Columns.Get(18).StyleName = "CheckBox3682636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(18).Tag = "저녁C"
        Me.sprFoodHistory_Sheet1.Columns.Get(18).Width = 21.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(19).Label = "시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(19).StyleName = "Static1055636324338991696172"
        Me.sprFoodHistory_Sheet1.Columns.Get(19).Tag = "저녁시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(19).Width = 37.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(20).Label = "식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(20).StyleName = "Static1136636324338991696172"
        Me.sprFoodHistory_Sheet1.Columns.Get(20).Tag = "저녁식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(20).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(21).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(21).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(21).Tag = "저녁Gubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(22).Label = "보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(22).StyleName = "Static1136636324338991696172"
        Me.sprFoodHistory_Sheet1.Columns.Get(22).Tag = "저녁보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(22).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(23).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(23).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(23).Tag = "저녁BGubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(24).Label = "칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(24).StyleName = "Static1136636324338991696172"
        Me.sprFoodHistory_Sheet1.Columns.Get(24).Tag = "저녁칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(24).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(25).Label = "메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(25).StyleName = "Static1356636324338991706173"
        Me.sprFoodHistory_Sheet1.Columns.Get(25).Tag = "저녁메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(25).Width = 92.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(26).Label = "C"
        Me.sprFoodHistory_Sheet1.Columns.Get(26).StyleName = "CheckBox3682636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(26).Tag = "기타C"
        Me.sprFoodHistory_Sheet1.Columns.Get(26).Width = 21.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(27).Label = "시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(27).StyleName = "Static2422636324338991716173"
        Me.sprFoodHistory_Sheet1.Columns.Get(27).Tag = "기타시간"
        Me.sprFoodHistory_Sheet1.Columns.Get(27).Width = 37.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(28).Label = "식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(28).StyleName = "Static2503636324338991716173"
        Me.sprFoodHistory_Sheet1.Columns.Get(28).Tag = "기타식이"
        Me.sprFoodHistory_Sheet1.Columns.Get(28).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(29).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(29).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(29).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(29).Tag = "기타Gubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(30).Label = "보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(30).StyleName = "Static2584636324338991716173"
        Me.sprFoodHistory_Sheet1.Columns.Get(30).Tag = "기타보호자"
        Me.sprFoodHistory_Sheet1.Columns.Get(30).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(31).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(31).Label = "코드"
        Me.sprFoodHistory_Sheet1.Columns.Get(31).Locked = True
        Me.sprFoodHistory_Sheet1.Columns.Get(31).Tag = "기타BGubun"
        Me.sprFoodHistory_Sheet1.Columns.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.Columns.Get(32).Label = "칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(32).StyleName = "Static2584636324338991716173"
        Me.sprFoodHistory_Sheet1.Columns.Get(32).Tag = "기타칼로리"
        Me.sprFoodHistory_Sheet1.Columns.Get(32).Width = 48.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(33).Label = "메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(33).StyleName = "Static2723636324338991716173"
        Me.sprFoodHistory_Sheet1.Columns.Get(33).Tag = "기타메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(33).Width = 92.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(34).Label = "C"
        Me.sprFoodHistory_Sheet1.Columns.Get(34).StyleName = "CheckBox3682636324338991676171"
        Me.sprFoodHistory_Sheet1.Columns.Get(34).Tag = "치료C"
        Me.sprFoodHistory_Sheet1.Columns.Get(34).Width = 21.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(35).Label = "메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(35).StyleName = "Static3777636324338991726174"
        Me.sprFoodHistory_Sheet1.Columns.Get(35).Tag = "치료메모"
        Me.sprFoodHistory_Sheet1.Columns.Get(35).Width = 130.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(36).Label = "처리자"
        Me.sprFoodHistory_Sheet1.Columns.Get(36).StyleName = "Static3835636324338991736174"
        Me.sprFoodHistory_Sheet1.Columns.Get(36).Tag = "치료처리자"
        Me.sprFoodHistory_Sheet1.Columns.Get(36).Width = 59.0!
        Me.sprFoodHistory_Sheet1.Columns.Get(37).StyleName = "Static3912636324338991736174"
        Me.sprFoodHistory_Sheet1.Columns.Get(37).Tag = "blAuto"
        Me.sprFoodHistory_Sheet1.Columns.Get(37).Visible = False
        Me.sprFoodHistory_Sheet1.Columns.Get(37).Width = 42.0!
        Me.sprFoodHistory_Sheet1.DefaultStyleName = "Text1185636324338991406156"
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer1
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprFoodHistory_Sheet1.Protect = True
        Me.sprFoodHistory_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprFoodHistory_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.RowHeader.Columns.Get(0).Width = 24.0!
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.Rows.Default.Height = 18.0!
        Me.sprFoodHistory_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.Locked = False
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprFoodHistory_Sheet2
        '
        Me.sprFoodHistory_Sheet2.Reset()
        Me.sprFoodHistory_Sheet2.SheetName = "통계"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprFoodHistory_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprFoodHistory_Sheet2.ColumnCount = 21
        Me.sprFoodHistory_Sheet2.ColumnHeader.RowCount = 3
        Me.sprFoodHistory_Sheet2.RowCount = 1
        Me.sprFoodHistory_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprFoodHistory_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 0).RowSpan = 3
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "명칭"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 4
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "아침"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 5).ColumnSpan = 4
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "점심"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 9).ColumnSpan = 4
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 9).Value = "저녁"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 13).ColumnSpan = 4
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 13).Value = "기타"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 17).ColumnSpan = 4
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(0, 17).Value = "합계"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 1).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 1).Value = "식이"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 2).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 3).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 3).Value = "보호자"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 4).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 5).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 5).Value = "식이"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 6).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 7).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 7).Value = "보호자"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 8).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 9).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 9).Value = "식이"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 10).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 11).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 11).Value = "보호자"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 12).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 13).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 13).Value = "식이"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 14).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 15).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 15).Value = "보호자"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 16).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 17).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 17).Value = "식이"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 18).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 19).ColumnSpan = 2
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 19).Value = "보호자"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(1, 20).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 1).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 2).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 3).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 4).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 5).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 6).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 7).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 8).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 9).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 10).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 11).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 12).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 13).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 14).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 15).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 16).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 17).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 18).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 19).Value = "처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Cells.Get(2, 20).Value = "미처리"
        Me.sprFoodHistory_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprFoodHistory_Sheet2.Columns.Get(0).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(0).Tag = "명칭"
        Me.sprFoodHistory_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(0).Width = 180.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(1).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(1).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(1).Tag = "아침식이처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(1).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(2).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(2).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(2).Tag = "아침식이미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(2).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(3).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(3).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(3).Tag = "아침보호자처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(3).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(4).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(4).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(4).Tag = "아침보호자미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(4).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(5).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(5).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(5).Tag = "점심식이처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(5).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(6).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(6).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(6).Tag = "점심식이미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(6).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(7).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(7).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(7).Tag = "점심보호자처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(7).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(8).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(8).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(8).Tag = "점심보호자미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(8).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(9).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(9).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(9).Tag = "저녁식이처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(9).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(10).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(10).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(10).Tag = "저녁식이미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(10).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(11).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(11).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(11).Tag = "저녁보호자처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(11).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(12).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(12).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(12).Tag = "저녁보호자미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(12).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(13).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(13).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(13).Tag = "기타식이처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(13).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(14).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(14).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(14).Tag = "기타식이미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(14).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(15).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(15).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(15).Tag = "기타보호자처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(15).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(16).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(16).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(16).Tag = "기타보호자미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(16).Width = 50.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(17).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprFoodHistory_Sheet2.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(17).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(17).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(17).Tag = "합계식이처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(17).Width = 55.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(18).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprFoodHistory_Sheet2.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(18).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(18).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(18).Tag = "합계식이미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(18).Width = 55.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(19).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprFoodHistory_Sheet2.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(19).Label = "처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(19).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(19).Tag = "합계보호자처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(19).Width = 55.0!
        Me.sprFoodHistory_Sheet2.Columns.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprFoodHistory_Sheet2.Columns.Get(20).Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprFoodHistory_Sheet2.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprFoodHistory_Sheet2.Columns.Get(20).Label = "미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(20).Locked = True
        Me.sprFoodHistory_Sheet2.Columns.Get(20).Tag = "합계보호자미처리"
        Me.sprFoodHistory_Sheet2.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.Columns.Get(20).Width = 55.0!
        Me.sprFoodHistory_Sheet2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.Locked = False
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Font = Nothing
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Name = Nothing
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0R
        EnhancedRowHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer2
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprFoodHistory_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprFoodHistory_Sheet2.Protect = True
        Me.sprFoodHistory_Sheet2.RowHeader.Columns.Default.Resizable = False
        Me.sprFoodHistory_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.Locked = False
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.Locked = False
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprFoodHistory_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprFoodHistory_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'panSelect
        '
        Me.panSelect.CanvasColor = System.Drawing.SystemColors.Control
        Me.panSelect.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.panSelect.Controls.Add(Me.chkDispCode)
        Me.panSelect.Controls.Add(Me.lblInfo)
        Me.panSelect.Controls.Add(Me.cmdExit)
        Me.panSelect.Controls.Add(Me.cmdExcel)
        Me.panSelect.Controls.Add(Me.cmdPrint)
        Me.panSelect.Controls.Add(Me.cmdFind)
        Me.panSelect.Controls.Add(Me.dtpSymd)
        Me.panSelect.Controls.Add(Me.dtpEymd)
        Me.panSelect.Controls.Add(Me.LabelX)
        Me.panSelect.Controls.Add(Me.cmdTime)
        Me.panSelect.DisabledBackColor = System.Drawing.Color.Empty
        Me.panSelect.Dock = System.Windows.Forms.DockStyle.Top
        Me.panSelect.Location = New System.Drawing.Point(0, 0)
        Me.panSelect.Name = "panSelect"
        Me.panSelect.Size = New System.Drawing.Size(1487, 41)
        Me.panSelect.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panSelect.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.panSelect.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.panSelect.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panSelect.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.panSelect.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.panSelect.Style.GradientAngle = 90
        Me.panSelect.TabIndex = 4
        '
        'chkDispCode
        '
        Me.chkDispCode.Location = New System.Drawing.Point(1074, 11)
        Me.chkDispCode.Name = "chkDispCode"
        Me.chkDispCode.Properties.Caption = "코드보기"
        Me.chkDispCode.Size = New System.Drawing.Size(75, 19)
        Me.chkDispCode.TabIndex = 207
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lblInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblInfo.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.Location = New System.Drawing.Point(325, 13)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(47, 17)
        Me.lblInfo.TabIndex = 206
        Me.lblInfo.Text = "lblInfo"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdExit.Location = New System.Drawing.Point(1426, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdExit.Size = New System.Drawing.Size(58, 31)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.DarkRed
        Me.cmdExit.SymbolSize = 12.0!
        Me.cmdExit.TabIndex = 205
        Me.cmdExit.Text = "종료"
        '
        'cmdExcel
        '
        Me.cmdExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExcel.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdExcel.Location = New System.Drawing.Point(1365, 5)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdExcel.Size = New System.Drawing.Size(58, 31)
        Me.cmdExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExcel.Symbol = ChrW(&HF022)
        Me.cmdExcel.SymbolSize = 12.0!
        Me.cmdExcel.TabIndex = 203
        Me.cmdExcel.Text = "엑셀"
        '
        'cmdPrint
        '
        Me.cmdPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdPrint.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdPrint.Location = New System.Drawing.Point(1304, 5)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdPrint.Size = New System.Drawing.Size(58, 31)
        Me.cmdPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdPrint.Symbol = ChrW(&HF02F)
        Me.cmdPrint.SymbolSize = 12.0!
        Me.cmdPrint.TabIndex = 202
        Me.cmdPrint.Text = "출력"
        '
        'cmdFind
        '
        Me.cmdFind.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFind.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdFind.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdFind.Location = New System.Drawing.Point(1243, 5)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdFind.Size = New System.Drawing.Size(58, 31)
        Me.cmdFind.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdFind.Symbol = ChrW(&HF002)
        Me.cmdFind.SymbolSize = 12.0!
        Me.cmdFind.TabIndex = 201
        Me.cmdFind.Text = "조회"
        '
        'dtpSymd
        '
        Me.dtpSymd.AllowEmptyState = False
        Me.dtpSymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.ButtonCustom.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.dtpSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpSymd.ButtonDropDown.Visible = True
        Me.dtpSymd.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.dtpSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpSymd.IsPopupCalendarOpen = False
        Me.dtpSymd.Location = New System.Drawing.Point(53, 9)
        Me.dtpSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpSymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.DisplayMonth = New Date(2016, 11, 1, 0, 0, 0, 0)
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpSymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(124, 23)
        Me.dtpSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpSymd.TabIndex = 200
        Me.dtpSymd.Value = New Date(2017, 6, 1, 13, 47, 54, 308)
        '
        'dtpEymd
        '
        Me.dtpEymd.AllowEmptyState = False
        Me.dtpEymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtpEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.ButtonCustom.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.dtpEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtpEymd.ButtonDropDown.Visible = True
        Me.dtpEymd.Font = New System.Drawing.Font("돋움", 10.0!)
        Me.dtpEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtpEymd.IsPopupCalendarOpen = False
        Me.dtpEymd.Location = New System.Drawing.Point(180, 9)
        Me.dtpEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtpEymd.MonthCalendar.ClearButtonVisible = True
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtpEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.DisplayMonth = New Date(2016, 11, 1, 0, 0, 0, 0)
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtpEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtpEymd.MonthCalendar.TodayButtonVisible = True
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(130, 23)
        Me.dtpEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.dtpEymd.TabIndex = 198
        Me.dtpEymd.Value = New Date(2017, 6, 1, 13, 47, 54, 398)
        '
        'LabelX
        '
        Me.LabelX.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX.Font = New System.Drawing.Font("돋움", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelX.ForeColor = System.Drawing.Color.Black
        Me.LabelX.Location = New System.Drawing.Point(6, 9)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.Size = New System.Drawing.Size(44, 23)
        Me.LabelX.TabIndex = 197
        Me.LabelX.Tag = ""
        Me.LabelX.Text = "일자"
        Me.LabelX.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmdTime
        '
        Me.cmdTime.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTime.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdTime.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdTime.Location = New System.Drawing.Point(1155, 5)
        Me.cmdTime.Name = "cmdTime"
        Me.cmdTime.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdTime.Size = New System.Drawing.Size(85, 31)
        Me.cmdTime.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdTime.Symbol = ChrW(&HF017)
        Me.cmdTime.SymbolSize = 12.0!
        Me.cmdTime.TabIndex = 193
        Me.cmdTime.Text = "배식시간"
        '
        'frmFoodHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1487, 761)
        Me.Controls.Add(Me.pnlFoodHistory)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFoodHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlFoodHistory.ResumeLayout(False)
        CType(Me.sprFoodHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFoodHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprFoodHistory_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSelect.ResumeLayout(False)
        Me.panSelect.PerformLayout()
        CType(Me.chkDispCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSymd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpEymd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
