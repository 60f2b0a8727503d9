<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFoodChange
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
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer5 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle44 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color941636324338991396155", "DataAreaDefault")
        Dim NamedStyle45 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1185636324338991406156", "DataAreaDefault")
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle46 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx1321636324338991406156")
        Dim ComplexBorder4 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim NamedStyle47 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1391636324338991406156")
        Dim ComplexBorder5 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle48 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1424636324338991406156")
        Dim NamedStyle49 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CheckBox2338636324338991656170")
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFoodChange))
        Dim NamedStyle50 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2419636324338991656170")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle51 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2500636324338991656170")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle52 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2708636324338991666170")
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle53 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx2746636324338991666170")
        Dim ComplexBorder6 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim NamedStyle54 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CheckBox3682636324338991676171")
        Dim ComplexBorder7 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim NamedStyle55 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3715636324338991676171")
        Dim NamedStyle56 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3763636324338991676171")
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle57 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3844636324338991676171")
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle58 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static4064636324338991686172")
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle59 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("BorderEx38636324338991686172")
        Dim ComplexBorder8 As FarPoint.Win.ComplexBorder = New FarPoint.Win.ComplexBorder(New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.Dotted), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None), False, False)
        Dim NamedStyle60 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636324338991696172")
        Dim NamedStyle61 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1055636324338991696172")
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle62 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1136636324338991696172")
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle63 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1356636324338991706173")
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle64 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2374636324338991706173")
        Dim NamedStyle65 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2422636324338991716173")
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle66 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2503636324338991716173")
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle67 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color2536636324338991716173")
        Dim NamedStyle68 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2584636324338991716173")
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle69 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static2723636324338991716173")
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle70 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color3741636324338991726174")
        Dim NamedStyle71 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3777636324338991726174")
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle72 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3835636324338991736174")
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle73 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static3912636324338991736174")
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim EnhancedScrollBarRenderer6 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim InputMap9 As FarPoint.Win.Spread.InputMap
        Dim InputMap10 As FarPoint.Win.Spread.InputMap
        Dim InputMap11 As FarPoint.Win.Spread.InputMap
        Dim InputMap12 As FarPoint.Win.Spread.InputMap
        Dim InputMap13 As FarPoint.Win.Spread.InputMap
        Dim InputMap14 As FarPoint.Win.Spread.InputMap
        Dim GcTextBoxCellType1 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType2 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType3 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Dim GcTextBoxCellType4 As GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnUpdate = New DevComponents.DotNetBar.ButtonX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.spr = New FarPoint.Win.Spread.FpSpread()
        Me.spr_과거력 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtYmd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.식이취소ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        InputMap9 = New FarPoint.Win.Spread.InputMap()
        InputMap10 = New FarPoint.Win.Spread.InputMap()
        InputMap11 = New FarPoint.Win.Spread.InputMap()
        InputMap12 = New FarPoint.Win.Spread.InputMap()
        InputMap13 = New FarPoint.Win.Spread.InputMap()
        InputMap14 = New FarPoint.Win.Spread.InputMap()
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_과거력, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnUpdate)
        Me.PanelEx1.Controls.Add(Me.cmdExit)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(574, 35)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnUpdate
        '
        Me.btnUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUpdate.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.btnUpdate.Location = New System.Drawing.Point(453, 2)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnUpdate.Size = New System.Drawing.Size(58, 31)
        Me.btnUpdate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnUpdate.Symbol = ChrW(&HF00C)
        Me.btnUpdate.SymbolColor = System.Drawing.Color.DarkGreen
        Me.btnUpdate.SymbolSize = 12.0!
        Me.btnUpdate.TabIndex = 207
        Me.btnUpdate.Text = "수정"
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Font = New System.Drawing.Font("돋움", 9.75!)
        Me.cmdExit.Location = New System.Drawing.Point(513, 2)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdExit.Size = New System.Drawing.Size(58, 31)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.DarkRed
        Me.cmdExit.SymbolSize = 12.0!
        Me.cmdExit.TabIndex = 206
        Me.cmdExit.Text = "종료"
        '
        'spr
        '
        Me.spr.AccessibleDescription = "spr, 과거력, Row 0, Column 0, "
        Me.spr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.spr.EditModeReplace = True
        Me.spr.FocusRenderer = EnhancedFocusIndicatorRenderer5
        Me.spr.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr.HorizontalScrollBar.Name = ""
        Me.spr.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer5
        Me.spr.HorizontalScrollBar.TabIndex = 1
        Me.spr.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.spr.Location = New System.Drawing.Point(9, 72)
        Me.spr.Name = "spr"
        NamedStyle44.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle44.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle44.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle44.Parent = "DataAreaDefault"
        NamedStyle44.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        TextCellType14.MaxLength = 32000
        NamedStyle45.CellType = TextCellType14
        NamedStyle45.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle45.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle45.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle45.Parent = "DataAreaDefault"
        NamedStyle45.Renderer = TextCellType14
        NamedStyle45.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        NamedStyle46.Border = ComplexBorder4
        NamedStyle46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle46.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle46.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle46.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        NamedStyle47.Border = ComplexBorder5
        TextCellType15.Static = True
        NamedStyle47.CellType = TextCellType15
        NamedStyle47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle47.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle47.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle47.Renderer = TextCellType15
        NamedStyle47.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle48.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        NamedStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle48.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle48.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle48.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        CheckBoxCellType4.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        NamedStyle49.CellType = CheckBoxCellType4
        NamedStyle49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle49.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle49.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle49.Renderer = CheckBoxCellType4
        NamedStyle49.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType16.Static = True
        NamedStyle50.CellType = TextCellType16
        NamedStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle50.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle50.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle50.Renderer = TextCellType16
        NamedStyle50.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType17.Static = True
        NamedStyle51.CellType = TextCellType17
        NamedStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle51.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle51.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle51.Renderer = TextCellType17
        NamedStyle51.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(232, Byte), Integer))
        TextCellType18.Static = True
        TextCellType18.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType18.WordWrap = True
        NamedStyle52.CellType = TextCellType18
        NamedStyle52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle52.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle52.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle52.Renderer = TextCellType18
        NamedStyle52.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle53.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle53.Border = ComplexBorder6
        NamedStyle53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle53.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle53.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle53.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle54.Border = ComplexBorder7
        CheckBoxCellType5.Picture.True = CType(resources.GetObject("resource.True1"), System.Drawing.Image)
        NamedStyle54.CellType = CheckBoxCellType5
        NamedStyle54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle54.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle54.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle54.Renderer = CheckBoxCellType5
        NamedStyle54.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle55.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        NamedStyle55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle55.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle55.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle55.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle56.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType19.Static = True
        NamedStyle56.CellType = TextCellType19
        NamedStyle56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle56.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle56.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle56.Renderer = TextCellType19
        NamedStyle56.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle57.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType20.Static = True
        NamedStyle57.CellType = TextCellType20
        NamedStyle57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle57.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle57.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle57.Renderer = TextCellType20
        NamedStyle57.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle58.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(208, Byte), Integer))
        TextCellType21.Static = True
        TextCellType21.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType21.WordWrap = True
        NamedStyle58.CellType = TextCellType21
        NamedStyle58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle58.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle58.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle58.Renderer = TextCellType21
        NamedStyle58.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle59.Border = ComplexBorder8
        NamedStyle59.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle59.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle59.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle60.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        NamedStyle60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle60.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle60.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle60.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle61.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType22.Static = True
        NamedStyle61.CellType = TextCellType22
        NamedStyle61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle61.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle61.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle61.Renderer = TextCellType22
        NamedStyle61.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle62.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType23.Static = True
        NamedStyle62.CellType = TextCellType23
        NamedStyle62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle62.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle62.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle62.Renderer = TextCellType23
        NamedStyle62.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle63.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        TextCellType24.Static = True
        TextCellType24.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType24.WordWrap = True
        NamedStyle63.CellType = TextCellType24
        NamedStyle63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle63.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle63.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle63.Renderer = TextCellType24
        NamedStyle63.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle64.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        NamedStyle64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle64.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle64.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle64.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle65.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType25.Static = True
        NamedStyle65.CellType = TextCellType25
        NamedStyle65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle65.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle65.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle65.Renderer = TextCellType25
        NamedStyle65.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle66.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType26.Static = True
        NamedStyle66.CellType = TextCellType26
        NamedStyle66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle66.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle66.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle66.Renderer = TextCellType26
        NamedStyle66.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle67.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        NamedStyle67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle67.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle67.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle67.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle68.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType27.Static = True
        NamedStyle68.CellType = TextCellType27
        NamedStyle68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle68.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle68.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle68.Renderer = TextCellType27
        NamedStyle68.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle69.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        TextCellType28.Static = True
        TextCellType28.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType28.WordWrap = True
        NamedStyle69.CellType = TextCellType28
        NamedStyle69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NamedStyle69.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle69.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle69.Renderer = TextCellType28
        NamedStyle69.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle70.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        NamedStyle70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle70.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle70.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle70.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle71.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        TextCellType29.Static = True
        TextCellType29.StringTrim = System.Drawing.StringTrimming.EllipsisCharacter
        TextCellType29.WordWrap = True
        NamedStyle71.CellType = TextCellType29
        NamedStyle71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle71.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle71.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle71.Renderer = TextCellType29
        NamedStyle71.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        NamedStyle72.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(205, Byte), Integer))
        TextCellType30.Static = True
        NamedStyle72.CellType = TextCellType30
        NamedStyle72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        NamedStyle72.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle72.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle72.Renderer = TextCellType30
        NamedStyle72.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        TextCellType31.Static = True
        NamedStyle73.CellType = TextCellType31
        NamedStyle73.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle73.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle73.Renderer = TextCellType31
        NamedStyle73.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle44, NamedStyle45, NamedStyle46, NamedStyle47, NamedStyle48, NamedStyle49, NamedStyle50, NamedStyle51, NamedStyle52, NamedStyle53, NamedStyle54, NamedStyle55, NamedStyle56, NamedStyle57, NamedStyle58, NamedStyle59, NamedStyle60, NamedStyle61, NamedStyle62, NamedStyle63, NamedStyle64, NamedStyle65, NamedStyle66, NamedStyle67, NamedStyle68, NamedStyle69, NamedStyle70, NamedStyle71, NamedStyle72, NamedStyle73})
        Me.spr.RetainSelectionBlock = False
        Me.spr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_과거력})
        Me.spr.Size = New System.Drawing.Size(560, 103)
        Me.spr.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr.TabIndex = 254
        Me.spr.TabStripInsertTab = False
        Me.spr.TabStripRatio = 0.6R
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.spr.TextTipAppearance = TipAppearance4
        Me.spr.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr.VerticalScrollBar.Name = ""
        Me.spr.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer6
        Me.spr.VerticalScrollBar.TabIndex = 119
        Me.spr.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap9.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap9)
        InputMap10.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap10.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap10)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StartEditing)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        InputMap11.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Control), FarPoint.Win.Spread.SpreadActions.None)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap11)
        InputMap12.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.Normal, InputMap12)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        InputMap13.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Shift), FarPoint.Win.Spread.SpreadActions.None)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.ReadOnly, InputMap13)
        InputMap14.Put(New FarPoint.Win.Spread.Keystroke(System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.None), FarPoint.Win.Spread.SpreadActions.StopEditing)
        Me.spr.SetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused, FarPoint.Win.Spread.OperationMode.RowMode, InputMap14)
        '
        'spr_과거력
        '
        Me.spr_과거력.Reset()
        Me.spr_과거력.SheetName = "과거력"
        Me.spr_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_과거력.ColumnCount = 4
        Me.spr_과거력.RowCount = 4
        Me.spr_과거력.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.spr_과거력.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_과거력.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.spr_과거력.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_과거력.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.ColumnHeader.Cells.Get(0, 0).Value = "식이"
        Me.spr_과거력.ColumnHeader.Cells.Get(0, 1).Value = "보호자"
        Me.spr_과거력.ColumnHeader.Cells.Get(0, 2).Value = "칼로리"
        Me.spr_과거력.ColumnHeader.Cells.Get(0, 3).Value = "메모"
        Me.spr_과거력.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        Me.spr_과거력.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.spr_과거력.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_과거력.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.ColumnHeader.Rows.Get(0).Height = 21.0!
        Me.spr_과거력.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Ascending
        GcTextBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType1.ClearCollection = True
        GcTextBoxCellType1.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.spr_과거력.Columns.Get(0).CellType = GcTextBoxCellType1
        Me.spr_과거력.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_과거력.Columns.Get(0).Label = "식이"
        Me.spr_과거력.Columns.Get(0).Locked = False
        Me.spr_과거력.Columns.Get(0).Tag = "식이"
        Me.spr_과거력.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_과거력.Columns.Get(0).Width = 110.0!
        GcTextBoxCellType2.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType2.ClearCollection = True
        GcTextBoxCellType2.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.spr_과거력.Columns.Get(1).CellType = GcTextBoxCellType2
        Me.spr_과거력.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_과거력.Columns.Get(1).Label = "보호자"
        Me.spr_과거력.Columns.Get(1).Locked = False
        Me.spr_과거력.Columns.Get(1).Tag = "보호자"
        Me.spr_과거력.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_과거력.Columns.Get(1).Width = 110.0!
        GcTextBoxCellType3.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType3.ClearCollection = True
        GcTextBoxCellType3.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.spr_과거력.Columns.Get(2).CellType = GcTextBoxCellType3
        Me.spr_과거력.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_과거력.Columns.Get(2).Label = "칼로리"
        Me.spr_과거력.Columns.Get(2).Locked = False
        Me.spr_과거력.Columns.Get(2).Tag = "칼로리"
        Me.spr_과거력.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_과거력.Columns.Get(2).Width = 46.0!
        GcTextBoxCellType4.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcTextBoxCellType4.ClearCollection = True
        GcTextBoxCellType4.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear")})
        Me.spr_과거력.Columns.Get(3).CellType = GcTextBoxCellType4
        Me.spr_과거력.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_과거력.Columns.Get(3).Label = "메모"
        Me.spr_과거력.Columns.Get(3).Locked = False
        Me.spr_과거력.Columns.Get(3).Tag = "메모"
        Me.spr_과거력.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.spr_과거력.Columns.Get(3).Width = 240.0!
        Me.spr_과거력.DefaultStyleName = "Text1185636324338991406156"
        Me.spr_과거력.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_과거력.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.spr_과거력.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_과거력.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_과거력.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_과거력.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_과거력.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_과거력.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_과거력.RowHeader.Cells.Get(0, 0).Value = "아침"
        Me.spr_과거력.RowHeader.Cells.Get(1, 0).Value = "점심"
        Me.spr_과거력.RowHeader.Cells.Get(2, 0).Value = "저녁"
        Me.spr_과거력.RowHeader.Cells.Get(3, 0).Value = "기타"
        Me.spr_과거력.RowHeader.Columns.Default.Resizable = False
        Me.spr_과거력.RowHeader.Columns.Get(0).Width = 52.0!
        Me.spr_과거력.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.spr_과거력.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_과거력.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.Rows.Default.Height = 18.0!
        Me.spr_과거력.Rows.Get(0).Height = 20.0!
        Me.spr_과거력.Rows.Get(0).Label = "아침"
        Me.spr_과거력.Rows.Get(0).Tag = "b"
        Me.spr_과거력.Rows.Get(1).Height = 20.0!
        Me.spr_과거력.Rows.Get(1).Label = "점심"
        Me.spr_과거력.Rows.Get(1).Tag = "l"
        Me.spr_과거력.Rows.Get(2).Height = 20.0!
        Me.spr_과거력.Rows.Get(2).Label = "저녁"
        Me.spr_과거력.Rows.Get(2).Tag = "d"
        Me.spr_과거력.Rows.Get(3).Height = 20.0!
        Me.spr_과거력.Rows.Get(3).Label = "기타"
        Me.spr_과거력.Rows.Get(3).Tag = "k"
        Me.spr_과거력.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.spr_과거력.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.spr_과거력.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_과거력.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_과거력.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_과거력.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_과거력.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 255
        Me.Label1.Text = "▣ 배식일자 :"
        '
        'txtYmd
        '
        Me.txtYmd.BackColor = System.Drawing.Color.White
        Me.txtYmd.Border.Class = "TextBoxBorder"
        Me.txtYmd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYmd.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtYmd.ForeColor = System.Drawing.Color.Blue
        Me.txtYmd.Location = New System.Drawing.Point(93, 43)
        Me.txtYmd.Name = "txtYmd"
        Me.txtYmd.PreventEnterBeep = True
        Me.txtYmd.ReadOnly = True
        Me.txtYmd.Size = New System.Drawing.Size(100, 23)
        Me.txtYmd.TabIndex = 256
        '
        'ctms
        '
        Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.식이취소ToolStripMenuItem})
        Me.ctms.Name = "ctms"
        Me.ctms.Size = New System.Drawing.Size(181, 48)
        '
        '식이취소ToolStripMenuItem
        '
        Me.식이취소ToolStripMenuItem.Name = "식이취소ToolStripMenuItem"
        Me.식이취소ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.식이취소ToolStripMenuItem.Text = "식이 취소"
        '
        'frmFoodChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(574, 185)
        Me.Controls.Add(Me.txtYmd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.spr)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFoodChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "식이변경"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.spr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_과거력, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctms.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnUpdate As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents spr As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_과거력 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtYmd As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ctms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 식이취소ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
